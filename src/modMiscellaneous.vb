''' <summary>
''' Values shared by the forms, the file error messages, and the program start.
''' </summary>
Module modMiscellaneous

    ' Stands between a message and the file name it names.
    Public Const cstrSkipLines As String = vbCrLf & vbCrLf

#Region "Settings and registration"
    Public blnToolTipsAreActive As Boolean
    Public blnPgmIsRegistered As Boolean
    Public sStartupCurrentDirectoryPath As String = ""
    Public sLastDirectory1 As String = ""
#End Region

#Region "Calculate a date"
    Public dtDateBoundaryLow As Date
    Public dtDateBoundaryHigh As Date
    Public dtDerivedDateCalendar As Date
    Public blnSkipAllSundaysInEffect As Boolean
    Public blnSkipAllSaturdaysInEffect As Boolean
    Public blnChkboxSkipDaysInExclusionListIsChecked As Boolean
    Public blnExclusionListWeekdaysSkipped As Boolean
#End Region

#Region "Opened exclusion list"
    Public blnAnExclusionListIsOpen As Boolean
    ' Dates of the opened list, ascending and without duplicates, so BinarySearch works on it.
    Public ArrayOfExclusionListDays As New System.Collections.ArrayList
    Public sExclusionListPath As String = ""
    Public sExclusionListFileName As String = ""
    Public sExclusionListPathAndFilename As String = ""
    Public iViewThisPlanYear As Integer
#End Region

#Region "Generate and Edit"
    ' Dates of the list being generated or edited, kept ascending.
    Public ArrayForGenExclusions() As Date
    Public iNbrOfEntriesInExclusionListArray As Integer
    Public iYearToBeGenerated As Integer
    Public dtListBoundaryLow As Date
    Public dtListBoundaryHigh As Date
    Public sEditListFilename As String = ""
    Public sEditListSavename As String = ""
    Public dtEditDateBoundaryLow As Date
    Public dtEditDateBoundaryHigh As Date
    Public blnSkipAllSundays As Boolean
    Public blnSkipAllSaturdays As Boolean
    Public blnSkipFederalHolidays As Boolean
    Public blnSkipLincolnsBirthday As Boolean
    Public blnSkipPresidentsDay As Boolean
    Public blnSkipValentinesDay As Boolean
    Public blnSkipStPatricksDay As Boolean
    Public blnSkipNationalDayOfPrayer As Boolean
    Public blnSkipFlagDay As Boolean
    Public blnSkipElectionDay As Boolean
    Public blnSkipDayAfterThanksgiving As Boolean
    Public blnSkipChristmasEve As Boolean
    Public blnSkipDayAfterChristmas As Boolean
    Public blnSkipNewYearsEve As Boolean
#End Region

#Region "Extract"
    Public sExtractionListFilename As String = ""
    Public sExtractionListSavename As String = ""
    Public dtExtractDateBoundaryLow As Date
    Public dtExtractDateBoundaryHigh As Date
#End Region

    Public Sub InputFileError(ByVal sPathAndFilename As String, ByVal sMessage As String)
        MsgBox("Input file error." & cstrSkipLines & sPathAndFilename & cstrSkipLines & sMessage, _
               MsgBoxStyle.Exclamation)
    End Sub

    Public Sub OutputFileError(ByVal sPathAndFilename As String, ByVal sMessage As String)
        MsgBox("Output file error." & cstrSkipLines & sPathAndFilename & cstrSkipLines & sMessage, _
               MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Reads the saved settings, asks for registration while the program is not registered, then
    ''' runs the main window.
    ''' </summary>
    Public Sub Main()
        blnToolTipsAreActive = (GetSetting("DateWhiz", "General", "Helptips", "on") <> "off")

        ' The eight digits frmNag saved, in the order it saved them.
        Dim sKey As String = ""
        For Each sName As String In New String() {"b", "e", "gg", "l", "r", "y", "cc", "ff"}
            sKey = sKey & GetSetting("DateWhiz", "General", sName, "")
        Next
        ' frmNag's rule: eight digits, not all zero, divisible by 7.
        blnPgmIsRegistered = False
        If sKey Like "########" AndAlso Val(sKey) <> 0 Then
            blnPgmIsRegistered = (Val(sKey) Mod 7 = 0)
        End If

        If Not blnPgmIsRegistered Then
            Dim regNag As New frmNag
            regNag.ShowDialog()
            regNag.Dispose()
        End If

        Application.Run(New frmDateWhiz)
    End Sub

End Module

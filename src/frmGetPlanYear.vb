' Lets the user pick one year from the span covered by the shared ArrayOfExclusionListDays list,
' and hands the choice back through the shared iViewThisPlanYear, where 0 means no year was
' chosen.
#Region "Option Statements"
Option Strict On
Option Explicit On
#End Region

Public Class frmGetPlanYear

#Region "Constants"
    Const iZeroConstant As Integer = 0
    Const sEmptyStringConstant As String = ""
#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Zero is the "no year chosen" signal for the caller.
        iViewThisPlanYear = 0

        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The text always comes from an item added in Load as a four-digit year, so CInt can parse
        ' it.
        iViewThisPlanYear = CInt(DomainUpDown1.Text)
        Me.Close()

    End Sub

    Private Sub frmGetPlanYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iYearPtr As Integer
        Dim iYearLow As Integer
        Dim iYearHigh As Integer

        Dim blnStillInLoop As Boolean = True

        ' Reset here so that closing the form by any route other than OK still reports 0.
        iViewThisPlanYear = 0

        ' Takes the range from the first and last entries, so the list must be non-empty and
        ' ordered by date; an empty list fails on Item(0).
        iYearLow = DatePart(DateInterval.Year, CDate(ArrayOfExclusionListDays.Item(0)))
        iYearPtr = iYearLow
        DomainUpDown1.Items.Add(Format(iYearLow, "0000"))
        iYearHigh = DatePart(DateInterval.Year, CDate(ArrayOfExclusionListDays.Item(ArrayOfExclusionListDays.Count - 1)))

        ' Adds each following year through iYearHigh, so first entry 2019-03-01 and last entry
        ' 2021-12-25 give 2019, 2020, 2021; if the last year is earlier, only the first year is
        ' listed.
        While blnStillInLoop
            iYearPtr += 1
            If iYearPtr > iYearHigh Then
                blnStillInLoop = False
                Exit While
            End If
            DomainUpDown1.Items.Add(Format(iYearPtr, "0000"))
        End While

        DomainUpDown1.SelectedIndex = 0

        If blnToolTipsAreActive = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If

    End Sub

End Class

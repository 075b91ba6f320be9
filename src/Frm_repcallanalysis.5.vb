' Reshapes the report's criteria panel whenever a report-type radio button is clicked, and adds a
' toolbar button that hands off to PrintData. Each radio handler sets the visibility of all eight
' criteria controls, so the panel ends in the same state whatever was selected before. The
' handlers use one of two layouts: a start/end date pair, or a single year box prefilled from the
' clock. Some handlers add a third row with a code box and seek button, captioned from one of the
' shared message fields. Visible controls are moved to fixed coordinates each time, so the shown
' rows stack from the top without gaps.
Partial Public Class Frm_repcallanalysis
    Inherits System.Windows.Forms.Form

#Region "Subs Preview"

    ''' <summary>
    ''' The Design toolbar item passes the single-letter mode "D" to PrintData, and PrintData
    ''' decides what that mode does.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

#End Region

#Region "Radio Click"

    ''' <summary>
    ''' Date-range selection without a code filter: it shows the begin and end date boxes on the
    ''' first two rows and hides the year box and the code row.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        ' Label2 is the end-date prompt here and the year prompt in the year handlers, so its
        ' caption is reset on every selection.
        Label2.Text = mDateend
        ' Clearing this caption has no visible effect, because Label3 is hidden a few lines below.
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        ' The code box is emptied on every selection, so a code typed for one report does not
        ' carry over to another.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False

        ' Labels sit at x 494 and their inputs at x 587. Each label is 3 px lower than its box (32
        ' vs 29, 58 vs 55) so the text lines up, and rows are 26 px apart.
        Label1.Location = New System.Drawing.Point(494, 32)
        Label2.Location = New System.Drawing.Point(494, 58)

        Txtdaybegin.Location = New System.Drawing.Point(587, 29)
        Txtdayend.Location = New System.Drawing.Point(587, 55)

    End Sub

    ''' <summary>
    ''' Year-only selection: it hides both date boxes and the code row, and shows the year box on
    ''' the top row with the mYearmsg caption.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click

        Label2.Text = mYearmsg
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        ' Prefills the year box. When the clock's year is below 2500, 543 is added, so a clock
        ' year of 2024 shows 2567. A year of 2500 or above is shown unchanged, and the Integer
        ' result is converted implicitly to the box's text.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        ' With Label1 hidden, Label2 moves up to the first row, so the year prompt sits where the
        ' begin-date prompt would be.
        Label2.Location = New System.Drawing.Point(494, 32)

        ' The year box takes the top input slot at y 29, the same spot the begin-date box uses in
        ' the date layouts.
        TxtYears.Location = New System.Drawing.Point(587, 29)

    End Sub

    ''' <summary>
    ''' Date range plus a code filter captioned by mSector: dates fill rows one and two, and the
    ''' code box with its seek button fills row three.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click

        Label2.Text = mDateend
        Label3.Text = mSector
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False

        Label1.Location = New System.Drawing.Point(494, 32)
        Label2.Location = New System.Drawing.Point(494, 58)
        ' The third label row at y 84 continues the 26 px spacing and lines up with the code box
        ' at y 81.
        Label3.Location = New System.Drawing.Point(494, 84)

        Txtdaybegin.Location = New System.Drawing.Point(587, 29)
        Txtdayend.Location = New System.Drawing.Point(587, 55)

        TxtCode1.Location = New System.Drawing.Point(587, 81)

        ' The seek button sits right of the code box at y 79, 2 px above the box's 81, as in every
        ' three-row date handler.
        BtnSeek1.Location = New System.Drawing.Point(773, 79)

    End Sub

    ''' <summary>
    ''' Year plus a code filter captioned by mSector: the year takes row one, and the code row moves
    ''' up to row two.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click

        Label2.Text = mYearmsg
        Label3.Text = mSector
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        ' This is the same year prefill rule as in the other year handlers. Each year-based
        ' handler repeats it, so a change to the offset or threshold must be made in every one of
        ' them.
        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)
        Label3.Location = New System.Drawing.Point(494, 58)

        TxtYears.Location = New System.Drawing.Point(587, 29)

        TxtCode1.Location = New System.Drawing.Point(587, 55)

        ' In this two-row layout the seek button is at y 54, 1 px above the code box at y 55.
        BtnSeek1.Location = New System.Drawing.Point(773, 54)

    End Sub

    ''' <summary>
    ''' Same year-only layout as RadioButton2; the two handlers differ only in which radio button
    ''' raises them.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click

        Label2.Text = mYearmsg
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)

        TxtYears.Location = New System.Drawing.Point(587, 29)

    End Sub

    ''' <summary>
    ''' Date range plus code filter, in the same three-row layout as RadioButton3 but with Label3
    ''' captioned by mMedia.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click

        Label2.Text = mDateend
        Label3.Text = mMedia
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False

        Label1.Location = New System.Drawing.Point(494, 32)
        Label2.Location = New System.Drawing.Point(494, 58)
        Label3.Location = New System.Drawing.Point(494, 84)

        Txtdaybegin.Location = New System.Drawing.Point(587, 29)
        Txtdayend.Location = New System.Drawing.Point(587, 55)

        TxtCode1.Location = New System.Drawing.Point(587, 81)

        BtnSeek1.Location = New System.Drawing.Point(773, 79)

    End Sub

    ''' <summary>
    ''' Year plus code filter with the mMedia caption, laid out like RadioButton4 with the code row
    ''' on row two.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click

        Label2.Text = mYearmsg
        Label3.Text = mMedia
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)
        Label3.Location = New System.Drawing.Point(494, 58)

        TxtYears.Location = New System.Drawing.Point(587, 29)

        TxtCode1.Location = New System.Drawing.Point(587, 55)

        BtnSeek1.Location = New System.Drawing.Point(773, 54)

    End Sub

    ''' <summary>
    ''' Year-only layout again, with the same controls and coordinates as RadioButton2 and
    ''' RadioButton5.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click

        Label2.Text = mYearmsg
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)

        TxtYears.Location = New System.Drawing.Point(587, 29)

    End Sub

    ''' <summary>
    ''' Another year-only selection; its visibility, caption and positions match RadioButton8.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click

        Label2.Text = mYearmsg
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)

        TxtYears.Location = New System.Drawing.Point(587, 29)

    End Sub

    ''' <summary>
    ''' Date range plus code filter captioned by mProblem; its positions match the other three-row
    ''' date handlers.
    ''' </summary>
    Private Sub RadioButton10__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click

        Label2.Text = mDateend
        Label3.Text = mProblem
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False

        Label1.Location = New System.Drawing.Point(494, 32)
        Label2.Location = New System.Drawing.Point(494, 58)
        Label3.Location = New System.Drawing.Point(494, 84)

        Txtdaybegin.Location = New System.Drawing.Point(587, 29)
        Txtdayend.Location = New System.Drawing.Point(587, 55)

        TxtCode1.Location = New System.Drawing.Point(587, 81)

        BtnSeek1.Location = New System.Drawing.Point(773, 79)

    End Sub

    ''' <summary>
    ''' Year plus code filter captioned by mProblem, using the two-row year layout with the seek
    ''' button at y 54.
    ''' </summary>
    Private Sub RadioButton11__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click

        Label2.Text = mYearmsg
        Label3.Text = mProblem
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)
        Label3.Location = New System.Drawing.Point(494, 58)

        TxtYears.Location = New System.Drawing.Point(587, 29)

        TxtCode1.Location = New System.Drawing.Point(587, 55)

        BtnSeek1.Location = New System.Drawing.Point(773, 54)

    End Sub

    ''' <summary>
    ''' Year-only layout, the same as RadioButton2, with the year box prefilled by the shared rule.
    ''' </summary>
    Private Sub RadioButton12__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click

        Label2.Text = mYearmsg
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)

        TxtYears.Location = New System.Drawing.Point(587, 29)

    End Sub

    ''' <summary>
    ''' Date range plus code filter captioned by mContact, in the three-row date layout.
    ''' </summary>
    Private Sub RadioButton13__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click

        Label2.Text = mDateend
        Label3.Text = mContact
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtYears.Visible = False

        Label1.Location = New System.Drawing.Point(494, 32)
        Label2.Location = New System.Drawing.Point(494, 58)
        Label3.Location = New System.Drawing.Point(494, 84)

        Txtdaybegin.Location = New System.Drawing.Point(587, 29)
        Txtdayend.Location = New System.Drawing.Point(587, 55)

        TxtCode1.Location = New System.Drawing.Point(587, 81)

        BtnSeek1.Location = New System.Drawing.Point(773, 79)

    End Sub

    ''' <summary>
    ''' Year plus code filter captioned by mContact; the code box and seek button sit on row two.
    ''' </summary>
    Private Sub RadioButton14__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click

        Label2.Text = mYearmsg
        Label3.Text = mContact
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        Label2.Location = New System.Drawing.Point(494, 32)
        Label3.Location = New System.Drawing.Point(494, 58)

        TxtYears.Location = New System.Drawing.Point(587, 29)

        TxtCode1.Location = New System.Drawing.Point(587, 55)

        BtnSeek1.Location = New System.Drawing.Point(773, 54)

    End Sub

    ''' <summary>
    ''' The last year-only selection, with the same controls and coordinates as RadioButton2.
    ''' </summary>
    Private Sub RadioButton15__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click

        Label2.Text = mYearmsg
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        TxtYears.Visible = True

        If Year(Date.Now) < 2500 Then
            TxtYears.Text = Year(Date.Now) + 543
        Else
            TxtYears.Text = Year(Date.Now)
        End If

        ' Only visible controls are moved. Hidden date and code controls keep the position an
        ' earlier handler gave them, and any handler that shows them sets their position again.
        Label2.Location = New System.Drawing.Point(494, 32)

        TxtYears.Location = New System.Drawing.Point(587, 29)

    End Sub

#End Region

End Class

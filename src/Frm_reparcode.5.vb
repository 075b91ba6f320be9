' Builds the criterion-entry area of a Windows Forms report screen by switching which inputs are
' visible, and sends a design request to PrintData from the toolbar. Each of the nineteen radio
' button Click handlers rewrites three columns. Column 1 is LabelBegin, whose caption comes from
' an m-prefixed field. Column 2 is the begin and end text boxes with their seek buttons. Column 3
' is thirteen combo and text controls. Every handler sets the visibility of every one of these
' controls, so the layout after a click never depends on which button was clicked before, and no
' call order is needed.
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands the mode letter "D" to PrintData. Nothing here reads, clears or checks the criterion
    ''' controls first, so PrintData sees whatever the last radio button click and the user's typing
    ''' left on the form.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' The only handler that shows both TxtCodebegin and TxtCodeend with their seek buttons, giving
    ''' a from/to pair of codes, while every column 3 control is hidden.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        ' The caption is taken from the field mBegin instead of literal text, so the label shows
        ' whatever that field holds when the click happens.
        LabelBegin.Text = mBegin
        ' Cleared before being shown, so a code typed under another criterion is not carried into
        ' this range.
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = True        'Coloumn 2 (Sampai)
        ' Unlike every other handler, this one gives LabelEnd a caption, from mEnd; the others
        ' blank it and hide it.
        LabelEnd.Text = mEnd
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True

        ' Each handler sets all thirteen column 3 controls explicitly, not just the one it shows.
        ' A control added to this column needs a line in all nineteen handlers, or it stays
        ' visible after switching criteria.
        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout: LabelBegin shows mArtype, both code text boxes and seek buttons are
    ''' hidden, and ComboArtype is the single column 3 control shown.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mArtype
        TxtCodebegin.Text = ""
        ' The text is cleared even though the box is hidden, so no code from an earlier criterion
        ' stays in it while it is out of sight.
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        ' LabelEnd is both blanked and hidden, so its mEnd caption from the first handler does not
        ' linger.
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ' Only Visible changes; the combo's current selection is not reset, so a choice made
        ' earlier reappears when this button is clicked again.
        ComboArtype.Visible = True    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code layout: TxtCodebegin and its seek button are shown, while column 2's end inputs
    ''' and all column 3 controls are hidden. Handlers 5 to 9 repeat this layout exactly and differ
    ''' only in the caption field.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        ' The caption comes from mArlevel; this caption is the only visible difference from
        ' handlers 5 to 9.
        LabelBegin.Text = mArlevel
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout like handler 2, with ComboArprovince as the single column 3 control.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mProvince
        ' Example: after clicking handler 3's button and typing a code into TxtCodebegin, clicking
        ' this button empties and hides that box and shows ComboArprovince instead.
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = True
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code layout as in handler 3, captioned from mArgroup.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mArgroup
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code layout as in handler 3, captioned from mBusiness.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mBusiness
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code layout as in handler 3, captioned from mDatatype.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mDatatype
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code layout as in handler 3, captioned from mLike. This handler and the next leave
    ''' identical controls visible, so only the caption tells the two choices apart on screen.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mLike
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code layout as in handler 3, captioned from mUnlike.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mUnlike
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboMonth. Handlers 2, 4, 10 to 13 and 15 to 19 each show
    ''' exactly one column 3 control and no code text boxes.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        ' The caption comes from mMonth, while both code text boxes are emptied and hidden below.
        LabelBegin.Text = mMonth
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = True
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboSex, captioned from mSex.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mSex
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = True
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboMarrystatus, captioned from mMarry.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mMarry
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = True
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboEducation, captioned from mEducation.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mEducation
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = True
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' The only handler that makes two column 3 controls visible at once, ComboCondition together
    ''' with TxtIncomepermonth. Both code text boxes are hidden.
    ''' </summary>
    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        ' The caption comes from mIncome and describes the pair of controls shown in column 3.
        LabelBegin.Text = mIncome
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ' ComboCondition is shown together with the income box below; no other handler shows it.
        ComboCondition.Visible = True
        ' TxtIncomepermonth's text is not cleared, unlike TxtCodebegin and TxtCodeend, so an
        ' amount typed earlier is still there when the box is shown again.
        TxtIncomepermonth.Visible = True
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboNationality; the caption comes from the field
    ''' mNationnality, spelled as it stands.
    ''' </summary>
    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        ' As in every handler, LabelBegin is made visible before its caption changes, so column 1
        ' is never empty after a click.
        LabelBegin.Text = mNationnality
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = True
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboOrigin, captioned from mOrigin.
    ''' </summary>
    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mOrigin
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = True
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboRelegation, captioned from mRelegation.
    ''' </summary>
    Private Sub RadioButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mRelegation
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = True
        ComboOccupation.Visible = False
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboOccupation, captioned from mOccupation.
    ''' </summary>
    Private Sub RadioButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        LabelBegin.Text = mOccupation
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = True
        ComboHobby.Visible = False
    End Sub

    ''' <summary>
    ''' Combo-only layout showing just ComboHobby, captioned from mHobby. Like the others, it clears
    ''' both code text boxes but leaves every combo's selection as it was.
    ''' </summary>
    Private Sub RadioButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.Click
        LabelBegin.Visible = True      'Coloumn 1 (Mulai)
        ' If mHobby holds an empty string, LabelBegin still shows but displays no caption; the
        ' handler does no check on any caption field.
        LabelBegin.Text = mHobby
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LabelEnd.Visible = False        'Coloumn 2 (Sampai)
        LabelEnd.Text = ""
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ' ComboHobby is the last of the thirteen column 3 controls and is set True below, so it is
        ' the only one visible when this handler ends.
        ComboArtype.Visible = False    'Coloumn 3
        ComboArprovince.Visible = False
        ComboMonth.Visible = False
        ComboSex.Visible = False
        ComboMarrystatus.Visible = False
        ComboEducation.Visible = False
        ComboCondition.Visible = False
        TxtIncomepermonth.Visible = False
        ComboNationality.Visible = False
        ComboOrigin.Visible = False
        ComboRelegation.Visible = False
        ComboOccupation.Visible = False
        ComboHobby.Visible = True
    End Sub

End Class

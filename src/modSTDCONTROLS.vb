''' <summary>
''' Maps a slot number from 1 to 24 onto the numbered controls of the start-list form that
''' bMixedMotos selects. Every method has the same shape: one line per slot in each of two branches.
''' Adding a slot or a new kind of control means adding a line in both branches, and both forms must
''' have a control with that exact name, or this module does not compile.
''' </summary>
Module modSTDCONTROLS
    ''' <summary>
    ''' Sets the caption of class check box idx. The If lines have no Else or early exit, so all 24
    ''' comparisons run, but at most one can match. An idx outside 1 to 24, including 0 and negative
    ''' values, silently changes nothing.
    ''' </summary>
    Public Sub SetChkClassText(ByVal idx As Integer, ByVal txt As String)
        ' bMixedMotos is read on every call and not kept, so each helper works on whichever form
        ' the flag names at that moment. A value set while the flag is True cannot be read back
        ' through the getters after it turns False, because they then read the other form.
        If bMixedMotos Then
            ' The target form is reached by its name on each line and is never passed in, so a
            ' caller cannot point this module at another form. Whatever frmSLSTARTLISTMOTOSMM
            ' refers to when the line runs gets the change. Worked case: SetChkClassText(1, "MX2")
            ' with bMixedMotos True writes "MX2" to chkClass1 here, and the 23 later comparisons
            ' in this branch all fail.
            If idx = 1 Then frmSLSTARTLISTMOTOSMM.chkClass1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOSMM.chkClass2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOSMM.chkClass3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOSMM.chkClass4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOSMM.chkClass5.Text = txt
            ' A slot number maps to the control whose name ends in that same number, with no
            ' offset. Slot 6 is chkClass6, not chkClass5, so a caller counting from zero must add
            ' one first, or its first class lands nowhere because idx 0 matches no line.
            If idx = 6 Then frmSLSTARTLISTMOTOSMM.chkClass6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOSMM.chkClass7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOSMM.chkClass8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOSMM.chkClass9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOSMM.chkClass10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOSMM.chkClass11.Text = txt
            ' There is no Select Case or ElseIf, so a call for idx = 12 still makes all 24
            ' comparisons in this branch. Reordering these lines changes nothing while each number
            ' appears once. If one number appeared on two lines, both controls would be written.
            If idx = 12 Then frmSLSTARTLISTMOTOSMM.chkClass12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOSMM.chkClass13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOSMM.chkClass14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOSMM.chkClass15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOSMM.chkClass16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOSMM.chkClass17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOSMM.chkClass18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOSMM.chkClass19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOSMM.chkClass20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOSMM.chkClass21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOSMM.chkClass22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOSMM.chkClass23.Text = txt
            ' Slot 24 is the last one wired up. SetChkClassText(25, ...) falls through every line
            ' and returns without touching either form, so a class list longer than 24 entries
            ' loses its tail silently.
            If idx = 24 Then frmSLSTARTLISTMOTOSMM.chkClass24.Text = txt
        Else
            ' These are the same 24 slots on the normal start-list form. The two lists must stay
            ' in step; otherwise a slot works on one screen and silently does nothing on the
            ' other.
            If idx = 1 Then frmSLSTARTLISTMOTOS.chkClass1.Text = txt
            ' Worked case: SetChkClassText(2, "Open") with bMixedMotos False skips the whole mixed
            ' branch and writes "Open" to frmSLSTARTLISTMOTOS.chkClass2 here. The mixed form's
            ' chkClass2 keeps whatever caption it had.
            If idx = 2 Then frmSLSTARTLISTMOTOS.chkClass2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOS.chkClass3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOS.chkClass4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOS.chkClass5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOS.chkClass6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOS.chkClass7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOS.chkClass8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOS.chkClass9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOS.chkClass10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOS.chkClass11.Text = txt
            If idx = 12 Then frmSLSTARTLISTMOTOS.chkClass12.Text = txt
            ' Each line writes a control property, so, like any WinForms control access, this must
            ' run on the thread that owns the form's controls. A call from a worker thread has to
            ' be marshalled back first, for example through Control.Invoke.
            If idx = 13 Then frmSLSTARTLISTMOTOS.chkClass13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOS.chkClass14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOS.chkClass15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOS.chkClass16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOS.chkClass17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOS.chkClass18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOS.chkClass19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOS.chkClass20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOS.chkClass21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOS.chkClass22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOS.chkClass23.Text = txt
            ' After this last comparison the method ends and returns no status. A caller that
            ' needs to know whether slot idx exists must check the 1 to 24 range itself.
            If idx = 24 Then frmSLSTARTLISTMOTOS.chkClass24.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Setting Checked raises the check box's CheckedChanged event only when the value actually
    ''' changes. Any handler on the form therefore runs inside this call, and writing the value the
    ''' box already has raises nothing.
    ''' </summary>
    Public Sub SetChkClassValue(ByVal idx As Integer, ByVal val As Boolean)
        ' The flag is read once here, before the slot is matched. A CheckedChanged handler that
        ' flips bMixedMotos therefore cannot redirect the current assignment; the change only
        ' affects later calls.
        If bMixedMotos Then
            ' The event runs synchronously, after the new state is stored. A handler on the form
            ' that calls back into this module, for example GetChkClassValue for the same slot,
            ' already sees val.
            If idx = 1 Then frmSLSTARTLISTMOTOSMM.chkClass1.Checked = val
            If idx = 2 Then frmSLSTARTLISTMOTOSMM.chkClass2.Checked = val
            If idx = 3 Then frmSLSTARTLISTMOTOSMM.chkClass3.Checked = val
            If idx = 4 Then frmSLSTARTLISTMOTOSMM.chkClass4.Checked = val
            If idx = 5 Then frmSLSTARTLISTMOTOSMM.chkClass5.Checked = val
            If idx = 6 Then frmSLSTARTLISTMOTOSMM.chkClass6.Checked = val
            If idx = 7 Then frmSLSTARTLISTMOTOSMM.chkClass7.Checked = val
            If idx = 8 Then frmSLSTARTLISTMOTOSMM.chkClass8.Checked = val
            If idx = 9 Then frmSLSTARTLISTMOTOSMM.chkClass9.Checked = val
            If idx = 10 Then frmSLSTARTLISTMOTOSMM.chkClass10.Checked = val
            If idx = 11 Then frmSLSTARTLISTMOTOSMM.chkClass11.Checked = val
            ' The mapping matches the one for captions: slot 12 here is the box whose caption
            ' SetChkClassText(12, ...) writes. A caller that fills captions and ticks with the
            ' same loop counter keeps each tick beside its own class name.
            If idx = 12 Then frmSLSTARTLISTMOTOSMM.chkClass12.Checked = val
            If idx = 13 Then frmSLSTARTLISTMOTOSMM.chkClass13.Checked = val
            If idx = 14 Then frmSLSTARTLISTMOTOSMM.chkClass14.Checked = val
            If idx = 15 Then frmSLSTARTLISTMOTOSMM.chkClass15.Checked = val
            If idx = 16 Then frmSLSTARTLISTMOTOSMM.chkClass16.Checked = val
            If idx = 17 Then frmSLSTARTLISTMOTOSMM.chkClass17.Checked = val
            ' A val of False on slot 18 unticks only that box. This module has no call that sets
            ' or clears all 24 at once, so resetting a form means looping over 1 to 24, with one
            ' CheckedChanged for each box that actually changes.
            If idx = 18 Then frmSLSTARTLISTMOTOSMM.chkClass18.Checked = val
            If idx = 19 Then frmSLSTARTLISTMOTOSMM.chkClass19.Checked = val
            If idx = 20 Then frmSLSTARTLISTMOTOSMM.chkClass20.Checked = val
            If idx = 21 Then frmSLSTARTLISTMOTOSMM.chkClass21.Checked = val
            If idx = 22 Then frmSLSTARTLISTMOTOSMM.chkClass22.Checked = val
            If idx = 23 Then frmSLSTARTLISTMOTOSMM.chkClass23.Checked = val
            ' Any idx above 24 or below 1 reaches End If with no box changed, so no CheckedChanged
            ' is raised. Handler work that a caller relies on does not happen for such an index.
            If idx = 24 Then frmSLSTARTLISTMOTOSMM.chkClass24.Checked = val
        Else
            ' Worked case: SetChkClassValue(1, True) with bMixedMotos False checks
            ' frmSLSTARTLISTMOTOS.chkClass1 only. The mixed form's chkClass1 keeps its old state,
            ' so from then on the two forms' ticks for that slot can differ.
            If idx = 1 Then frmSLSTARTLISTMOTOS.chkClass1.Checked = val
            If idx = 2 Then frmSLSTARTLISTMOTOS.chkClass2.Checked = val
            If idx = 3 Then frmSLSTARTLISTMOTOS.chkClass3.Checked = val
            If idx = 4 Then frmSLSTARTLISTMOTOS.chkClass4.Checked = val
            If idx = 5 Then frmSLSTARTLISTMOTOS.chkClass5.Checked = val
            If idx = 6 Then frmSLSTARTLISTMOTOS.chkClass6.Checked = val
            If idx = 7 Then frmSLSTARTLISTMOTOS.chkClass7.Checked = val
            If idx = 8 Then frmSLSTARTLISTMOTOS.chkClass8.Checked = val
            If idx = 9 Then frmSLSTARTLISTMOTOS.chkClass9.Checked = val
            If idx = 10 Then frmSLSTARTLISTMOTOS.chkClass10.Checked = val
            If idx = 11 Then frmSLSTARTLISTMOTOS.chkClass11.Checked = val
            ' The comparisons are independent Ifs, so after a handler raised from the matching
            ' line returns, the checks for the later numbers still run. They do nothing, because
            ' idx is passed ByVal and stays fixed.
            If idx = 12 Then frmSLSTARTLISTMOTOS.chkClass12.Checked = val
            If idx = 13 Then frmSLSTARTLISTMOTOS.chkClass13.Checked = val
            If idx = 14 Then frmSLSTARTLISTMOTOS.chkClass14.Checked = val
            If idx = 15 Then frmSLSTARTLISTMOTOS.chkClass15.Checked = val
            If idx = 16 Then frmSLSTARTLISTMOTOS.chkClass16.Checked = val
            If idx = 17 Then frmSLSTARTLISTMOTOS.chkClass17.Checked = val
            If idx = 18 Then frmSLSTARTLISTMOTOS.chkClass18.Checked = val
            If idx = 19 Then frmSLSTARTLISTMOTOS.chkClass19.Checked = val
            If idx = 20 Then frmSLSTARTLISTMOTOS.chkClass20.Checked = val
            If idx = 21 Then frmSLSTARTLISTMOTOS.chkClass21.Checked = val
            If idx = 22 Then frmSLSTARTLISTMOTOS.chkClass22.Checked = val
            If idx = 23 Then frmSLSTARTLISTMOTOS.chkClass23.Checked = val
            ' With an out-of-range idx this branch changes nothing, like the mixed one, and the
            ' Sub ends silently, the same way SetChkClassText does.
            If idx = 24 Then frmSLSTARTLISTMOTOS.chkClass24.Checked = val
        End If
    End Sub
    ''' <summary>
    ''' Returns False for an unchecked box and also for an idx outside 1 to 24, so a caller cannot
    ''' tell a bad index from an unchecked class.
    ''' </summary>
    Public Function GetChkClassValue(ByVal idx As Integer) As Boolean
        ' This start value is what an out-of-range idx returns.
        Dim ret As Boolean = False
        ' Like the setters, the getter consults the flag at call time. Reading slot values right
        ' after switching bMixedMotos reads the other form, so read before switching when a tick
        ' must carry across.
        If bMixedMotos Then
            ' CheckBox.Checked reads True both for a checked box and for one in the indeterminate
            ' state. A three-state box shown as indeterminate is therefore reported here as
            ' ticked.
            If idx = 1 Then ret = frmSLSTARTLISTMOTOSMM.chkClass1.Checked
            If idx = 2 Then ret = frmSLSTARTLISTMOTOSMM.chkClass2.Checked
            If idx = 3 Then ret = frmSLSTARTLISTMOTOSMM.chkClass3.Checked
            If idx = 4 Then ret = frmSLSTARTLISTMOTOSMM.chkClass4.Checked
            If idx = 5 Then ret = frmSLSTARTLISTMOTOSMM.chkClass5.Checked
            If idx = 6 Then ret = frmSLSTARTLISTMOTOSMM.chkClass6.Checked
            If idx = 7 Then ret = frmSLSTARTLISTMOTOSMM.chkClass7.Checked
            If idx = 8 Then ret = frmSLSTARTLISTMOTOSMM.chkClass8.Checked
            If idx = 9 Then ret = frmSLSTARTLISTMOTOSMM.chkClass9.Checked
            If idx = 10 Then ret = frmSLSTARTLISTMOTOSMM.chkClass10.Checked
            If idx = 11 Then ret = frmSLSTARTLISTMOTOSMM.chkClass11.Checked
            ' Worked case: with bMixedMotos True, box 12 ticked and the others clear,
            ' GetChkClassValue(12) sets ret to True here and the later comparisons leave it alone,
            ' so True is returned. GetChkClassValue(13) reads the clear box on the next line and
            ' returns False.
            If idx = 12 Then ret = frmSLSTARTLISTMOTOSMM.chkClass12.Checked
            If idx = 13 Then ret = frmSLSTARTLISTMOTOSMM.chkClass13.Checked
            If idx = 14 Then ret = frmSLSTARTLISTMOTOSMM.chkClass14.Checked
            If idx = 15 Then ret = frmSLSTARTLISTMOTOSMM.chkClass15.Checked
            If idx = 16 Then ret = frmSLSTARTLISTMOTOSMM.chkClass16.Checked
            If idx = 17 Then ret = frmSLSTARTLISTMOTOSMM.chkClass17.Checked
            If idx = 18 Then ret = frmSLSTARTLISTMOTOSMM.chkClass18.Checked
            If idx = 19 Then ret = frmSLSTARTLISTMOTOSMM.chkClass19.Checked
            If idx = 20 Then ret = frmSLSTARTLISTMOTOSMM.chkClass20.Checked
            If idx = 21 Then ret = frmSLSTARTLISTMOTOSMM.chkClass21.Checked
            If idx = 22 Then ret = frmSLSTARTLISTMOTOSMM.chkClass22.Checked
            If idx = 23 Then ret = frmSLSTARTLISTMOTOSMM.chkClass23.Checked
            ' At most one of these 24 assignments runs. ret ends as either the state of the single
            ' matching box or the starting False, and no later line can overwrite a match.
            If idx = 24 Then ret = frmSLSTARTLISTMOTOSMM.chkClass24.Checked
        Else
            ' This is the same read against the normal form. It returns the state held by
            ' frmSLSTARTLISTMOTOS, even when the mixed form shows a different tick for the same
            ' slot.
            If idx = 1 Then ret = frmSLSTARTLISTMOTOS.chkClass1.Checked
            If idx = 2 Then ret = frmSLSTARTLISTMOTOS.chkClass2.Checked
            If idx = 3 Then ret = frmSLSTARTLISTMOTOS.chkClass3.Checked
            If idx = 4 Then ret = frmSLSTARTLISTMOTOS.chkClass4.Checked
            If idx = 5 Then ret = frmSLSTARTLISTMOTOS.chkClass5.Checked
            If idx = 6 Then ret = frmSLSTARTLISTMOTOS.chkClass6.Checked
            If idx = 7 Then ret = frmSLSTARTLISTMOTOS.chkClass7.Checked
            If idx = 8 Then ret = frmSLSTARTLISTMOTOS.chkClass8.Checked
            If idx = 9 Then ret = frmSLSTARTLISTMOTOS.chkClass9.Checked
            If idx = 10 Then ret = frmSLSTARTLISTMOTOS.chkClass10.Checked
            If idx = 11 Then ret = frmSLSTARTLISTMOTOS.chkClass11.Checked
            If idx = 12 Then ret = frmSLSTARTLISTMOTOS.chkClass12.Checked
            ' A reading reflects the box at this moment, including ticks the user made by
            ' clicking, not only values written through SetChkClassValue.
            If idx = 13 Then ret = frmSLSTARTLISTMOTOS.chkClass13.Checked
            If idx = 14 Then ret = frmSLSTARTLISTMOTOS.chkClass14.Checked
            If idx = 15 Then ret = frmSLSTARTLISTMOTOS.chkClass15.Checked
            If idx = 16 Then ret = frmSLSTARTLISTMOTOS.chkClass16.Checked
            If idx = 17 Then ret = frmSLSTARTLISTMOTOS.chkClass17.Checked
            If idx = 18 Then ret = frmSLSTARTLISTMOTOS.chkClass18.Checked
            If idx = 19 Then ret = frmSLSTARTLISTMOTOS.chkClass19.Checked
            If idx = 20 Then ret = frmSLSTARTLISTMOTOS.chkClass20.Checked
            If idx = 21 Then ret = frmSLSTARTLISTMOTOS.chkClass21.Checked
            If idx = 22 Then ret = frmSLSTARTLISTMOTOS.chkClass22.Checked
            If idx = 23 Then ret = frmSLSTARTLISTMOTOS.chkClass23.Checked
            If idx = 24 Then ret = frmSLSTARTLISTMOTOS.chkClass24.Checked
        End If
        ' Both branches fall through to this single exit, so an out-of-range idx and an unticked
        ' box take the same path and produce the same False.
        Return ret
    End Function
    ''' <summary>
    ''' Sets rider label idx. The range rule matches the other setters: 1 to 24 is honoured and
    ''' anything else is ignored.
    ''' </summary>
    Public Sub SetLblRidersText(ByVal idx As Integer, ByVal txt As String)
        ' This module writes rider labels but has no getter for them. The text shown in slot idx
        ' cannot be read back through these helpers, so a caller that needs it later must keep its
        ' own copy.
        If bMixedMotos Then
            If idx = 1 Then frmSLSTARTLISTMOTOSMM.lblRider1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOSMM.lblRider2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOSMM.lblRider3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOSMM.lblRider4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOSMM.lblRider5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOSMM.lblRider6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOSMM.lblRider7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOSMM.lblRider8.Text = txt
            ' Worked case: SetLblRidersText(9, "12") with bMixedMotos True writes "12" to
            ' lblRider9 on the mixed form. Reaching slot 9 of the normal form needs the same call
            ' with the flag False.
            If idx = 9 Then frmSLSTARTLISTMOTOSMM.lblRider9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOSMM.lblRider10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOSMM.lblRider11.Text = txt
            If idx = 12 Then frmSLSTARTLISTMOTOSMM.lblRider12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOSMM.lblRider13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOSMM.lblRider14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOSMM.lblRider15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOSMM.lblRider16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOSMM.lblRider17.Text = txt
            ' If the label's AutoSize is on, a longer txt widens the label and can overlap the
            ' controls next to it. With AutoSize off, the label keeps its size and text past its
            ' bounds is cut off.
            If idx = 18 Then frmSLSTARTLISTMOTOSMM.lblRider18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOSMM.lblRider19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOSMM.lblRider20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOSMM.lblRider21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOSMM.lblRider22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOSMM.lblRider23.Text = txt
            ' Every helper in this module uses the same 24 slots. One idx therefore addresses the
            ' class box, rider label, relation box and remark label that share that number.
            If idx = 24 Then frmSLSTARTLISTMOTOSMM.lblRider24.Text = txt
        Else
            ' Worked case: SetLblRidersText(1, "") with bMixedMotos False blanks the first rider
            ' label of the normal form. An empty string is written like any other text and is not
            ' treated as a request to skip.
            If idx = 1 Then frmSLSTARTLISTMOTOS.lblRider1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOS.lblRider2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOS.lblRider3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOS.lblRider4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOS.lblRider5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOS.lblRider6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOS.lblRider7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOS.lblRider8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOS.lblRider9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOS.lblRider10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOS.lblRider11.Text = txt
            ' Label.UseMnemonic defaults to True in WinForms. An ampersand in txt is then drawn as
            ' an underline under the next character instead of being shown, unless the form turns
            ' that property off for the label.
            If idx = 12 Then frmSLSTARTLISTMOTOS.lblRider12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOS.lblRider13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOS.lblRider14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOS.lblRider15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOS.lblRider16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOS.lblRider17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOS.lblRider18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOS.lblRider19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOS.lblRider20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOS.lblRider21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOS.lblRider22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOS.lblRider23.Text = txt
            ' This ends the normal-form rider labels. As with every setter here, an idx outside
            ' the range returns without error or change.
            If idx = 24 Then frmSLSTARTLISTMOTOS.lblRider24.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Assigning Text raises the text box's TextChanged event when the text differs, so any handler
    ''' on the form runs during this call.
    ''' </summary>
    Public Sub SetTxtRelationText(ByVal idx As Integer, ByVal txt As String)
        ' Relation boxes are the only slots here whose text is both written and read back, through
        ' this method and GetTxtRelationText. The user can overwrite a value set here before the
        ' getter reads it.
        If bMixedMotos Then
            ' Worked case: SetTxtRelationText(1, "A") on a box that already holds "A" raises
            ' nothing. Writing "B" then raises TextChanged once, before this line returns.
            If idx = 1 Then frmSLSTARTLISTMOTOSMM.txtRelation1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOSMM.txtRelation2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOSMM.txtRelation3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOSMM.txtRelation4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOSMM.txtRelation5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOSMM.txtRelation6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOSMM.txtRelation7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOSMM.txtRelation8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOSMM.txtRelation9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOSMM.txtRelation10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOSMM.txtRelation11.Text = txt
            ' A TextChanged handler that calls SetTxtRelationText for the same slot re-enters this
            ' method. The recursion stops only once the text being written equals the current
            ' text, because equal text raises no event.
            If idx = 12 Then frmSLSTARTLISTMOTOSMM.txtRelation12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOSMM.txtRelation13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOSMM.txtRelation14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOSMM.txtRelation15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOSMM.txtRelation16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOSMM.txtRelation17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOSMM.txtRelation18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOSMM.txtRelation19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOSMM.txtRelation20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOSMM.txtRelation21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOSMM.txtRelation22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOSMM.txtRelation23.Text = txt
            ' As with the other setters, 24 is the last slot. An idx of 25 leaves every relation
            ' box on the mixed form unchanged.
            If idx = 24 Then frmSLSTARTLISTMOTOSMM.txtRelation24.Text = txt
        Else
            ' Worked case: SetTxtRelationText(1, "3") with bMixedMotos False writes "3" to the
            ' normal form's first relation box. GetTxtRelationText(1), called while the flag is
            ' still False, then returns "3" unless the user edits the box first.
            If idx = 1 Then frmSLSTARTLISTMOTOS.txtRelation1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOS.txtRelation2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOS.txtRelation3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOS.txtRelation4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOS.txtRelation5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOS.txtRelation6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOS.txtRelation7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOS.txtRelation8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOS.txtRelation9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOS.txtRelation10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOS.txtRelation11.Text = txt
            If idx = 12 Then frmSLSTARTLISTMOTOS.txtRelation12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOS.txtRelation13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOS.txtRelation14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOS.txtRelation15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOS.txtRelation16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOS.txtRelation17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOS.txtRelation18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOS.txtRelation19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOS.txtRelation20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOS.txtRelation21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOS.txtRelation22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOS.txtRelation23.Text = txt
            ' This ends the normal-form list. Out-of-range writes finish here with no change and
            ' no event.
            If idx = 24 Then frmSLSTARTLISTMOTOS.txtRelation24.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Returns "" for an idx outside 1 to 24, which looks the same as an empty relation box. For a
    ''' valid idx the result is the box's current text, including anything the user has typed into
    ''' it.
    ''' </summary>
    Public Function GetTxtRelationText(ByVal idx As Integer) As String
        ' This start value is what an out-of-range idx returns.
        Dim ret As String = ""
        ' The getter picks the form by the same flag as SetTxtRelationText. A set followed by a
        ' get for the same idx returns the written text only if bMixedMotos did not change between
        ' the two calls.
        If bMixedMotos Then
            ' The box's Text is copied into ret as it stands, with no trimming or checking. Spaces
            ' and anything else the user typed come back unchanged.
            If idx = 1 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation1.Text
            If idx = 2 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation2.Text
            If idx = 3 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation3.Text
            If idx = 4 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation4.Text
            If idx = 5 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation5.Text
            If idx = 6 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation6.Text
            If idx = 7 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation7.Text
            If idx = 8 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation8.Text
            If idx = 9 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation9.Text
            If idx = 10 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation10.Text
            If idx = 11 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation11.Text
            ' Worked case: with bMixedMotos True and txtRelation12 holding "7",
            ' GetTxtRelationText(12) replaces the starting "" with "7" here, and the remaining
            ' comparisons leave it alone.
            If idx = 12 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation12.Text
            If idx = 13 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation13.Text
            If idx = 14 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation14.Text
            If idx = 15 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation15.Text
            If idx = 16 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation16.Text
            If idx = 17 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation17.Text
            If idx = 18 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation18.Text
            If idx = 19 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation19.Text
            If idx = 20 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation20.Text
            If idx = 21 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation21.Text
            If idx = 22 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation22.Text
            If idx = 23 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation23.Text
            ' At most one line assigns ret, so the result is either that box's text or the
            ' starting empty string.
            If idx = 24 Then ret = frmSLSTARTLISTMOTOSMM.txtRelation24.Text
        Else
            ' This is the same read against the normal form. The mixed form's box with the same
            ' number is not consulted, even when it holds different text.
            If idx = 1 Then ret = frmSLSTARTLISTMOTOS.txtRelation1.Text
            If idx = 2 Then ret = frmSLSTARTLISTMOTOS.txtRelation2.Text
            If idx = 3 Then ret = frmSLSTARTLISTMOTOS.txtRelation3.Text
            If idx = 4 Then ret = frmSLSTARTLISTMOTOS.txtRelation4.Text
            If idx = 5 Then ret = frmSLSTARTLISTMOTOS.txtRelation5.Text
            If idx = 6 Then ret = frmSLSTARTLISTMOTOS.txtRelation6.Text
            If idx = 7 Then ret = frmSLSTARTLISTMOTOS.txtRelation7.Text
            If idx = 8 Then ret = frmSLSTARTLISTMOTOS.txtRelation8.Text
            If idx = 9 Then ret = frmSLSTARTLISTMOTOS.txtRelation9.Text
            If idx = 10 Then ret = frmSLSTARTLISTMOTOS.txtRelation10.Text
            If idx = 11 Then ret = frmSLSTARTLISTMOTOS.txtRelation11.Text
            If idx = 12 Then ret = frmSLSTARTLISTMOTOS.txtRelation12.Text
            If idx = 13 Then ret = frmSLSTARTLISTMOTOS.txtRelation13.Text
            If idx = 14 Then ret = frmSLSTARTLISTMOTOS.txtRelation14.Text
            If idx = 15 Then ret = frmSLSTARTLISTMOTOS.txtRelation15.Text
            If idx = 16 Then ret = frmSLSTARTLISTMOTOS.txtRelation16.Text
            If idx = 17 Then ret = frmSLSTARTLISTMOTOS.txtRelation17.Text
            If idx = 18 Then ret = frmSLSTARTLISTMOTOS.txtRelation18.Text
            If idx = 19 Then ret = frmSLSTARTLISTMOTOS.txtRelation19.Text
            If idx = 20 Then ret = frmSLSTARTLISTMOTOS.txtRelation20.Text
            If idx = 21 Then ret = frmSLSTARTLISTMOTOS.txtRelation21.Text
            If idx = 22 Then ret = frmSLSTARTLISTMOTOS.txtRelation22.Text
            If idx = 23 Then ret = frmSLSTARTLISTMOTOS.txtRelation23.Text
            If idx = 24 Then ret = frmSLSTARTLISTMOTOS.txtRelation24.Text
        End If
        ' Both branches meet at this return. A caller that must tell an empty box from a bad index
        ' has to check the range 1 to 24 before calling.
        Return ret
    End Function
    ''' <summary>
    ''' Sets only the remark text and leaves its colour as it was. A remark that should go back to
    ''' gray needs a separate SetLblRemarkBackcolor call.
    ''' </summary>
    Public Sub SetLblRemarkText(ByVal idx As Integer, ByVal txt As String)
        ' Text and colour are separate properties, so SetLblRemarkText and SetLblRemarkBackcolor
        ' can be called in either order with the same final result.
        If bMixedMotos Then
            ' Worked case: SetLblRemarkText(1, "") after a red remark clears the words but leaves
            ' lblRemark1 red. The empty red box stays until SetLblRemarkBackcolor(1, "") turns it
            ' LightGray.
            If idx = 1 Then frmSLSTARTLISTMOTOSMM.lblRemark1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOSMM.lblRemark2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOSMM.lblRemark3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOSMM.lblRemark4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOSMM.lblRemark5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOSMM.lblRemark6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOSMM.lblRemark7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOSMM.lblRemark8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOSMM.lblRemark9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOSMM.lblRemark10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOSMM.lblRemark11.Text = txt
            ' Remark labels have no getter here either, like the rider labels, so the remark on
            ' screen cannot be read back through this module.
            If idx = 12 Then frmSLSTARTLISTMOTOSMM.lblRemark12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOSMM.lblRemark13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOSMM.lblRemark14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOSMM.lblRemark15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOSMM.lblRemark16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOSMM.lblRemark17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOSMM.lblRemark18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOSMM.lblRemark19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOSMM.lblRemark20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOSMM.lblRemark21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOSMM.lblRemark22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOSMM.lblRemark23.Text = txt
            ' This is the last remark label on the mixed form. Higher numbers fall through with no
            ' change.
            If idx = 24 Then frmSLSTARTLISTMOTOSMM.lblRemark24.Text = txt
        Else
            ' These are the 24 remark labels on the normal form. A remark written while
            ' bMixedMotos is False stays on this form and is not copied to the mixed one.
            If idx = 1 Then frmSLSTARTLISTMOTOS.lblRemark1.Text = txt
            If idx = 2 Then frmSLSTARTLISTMOTOS.lblRemark2.Text = txt
            If idx = 3 Then frmSLSTARTLISTMOTOS.lblRemark3.Text = txt
            If idx = 4 Then frmSLSTARTLISTMOTOS.lblRemark4.Text = txt
            If idx = 5 Then frmSLSTARTLISTMOTOS.lblRemark5.Text = txt
            If idx = 6 Then frmSLSTARTLISTMOTOS.lblRemark6.Text = txt
            If idx = 7 Then frmSLSTARTLISTMOTOS.lblRemark7.Text = txt
            If idx = 8 Then frmSLSTARTLISTMOTOS.lblRemark8.Text = txt
            If idx = 9 Then frmSLSTARTLISTMOTOS.lblRemark9.Text = txt
            If idx = 10 Then frmSLSTARTLISTMOTOS.lblRemark10.Text = txt
            If idx = 11 Then frmSLSTARTLISTMOTOS.lblRemark11.Text = txt
            If idx = 12 Then frmSLSTARTLISTMOTOS.lblRemark12.Text = txt
            If idx = 13 Then frmSLSTARTLISTMOTOS.lblRemark13.Text = txt
            If idx = 14 Then frmSLSTARTLISTMOTOS.lblRemark14.Text = txt
            If idx = 15 Then frmSLSTARTLISTMOTOS.lblRemark15.Text = txt
            If idx = 16 Then frmSLSTARTLISTMOTOS.lblRemark16.Text = txt
            If idx = 17 Then frmSLSTARTLISTMOTOS.lblRemark17.Text = txt
            If idx = 18 Then frmSLSTARTLISTMOTOS.lblRemark18.Text = txt
            If idx = 19 Then frmSLSTARTLISTMOTOS.lblRemark19.Text = txt
            If idx = 20 Then frmSLSTARTLISTMOTOS.lblRemark20.Text = txt
            If idx = 21 Then frmSLSTARTLISTMOTOS.lblRemark21.Text = txt
            If idx = 22 Then frmSLSTARTLISTMOTOS.lblRemark22.Text = txt
            If idx = 23 Then frmSLSTARTLISTMOTOS.lblRemark23.Text = txt
            If idx = 24 Then frmSLSTARTLISTMOTOS.lblRemark24.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Only the background changes here. The remark text is set separately by SetLblRemarkText, so
    ''' showing a coloured remark takes both calls. The colour name goes through GetColor, which
    ''' accepts only "red" and "green" and makes everything else gray.
    ''' </summary>
    Public Sub SetLblRemarkBackcolor(ByVal idx As Integer, ByVal col As String)
        ' The form is chosen before the colour name is looked at, so the same col string gives the
        ' same colour on either form. Only the target label differs.
        If bMixedMotos Then
            ' GetColor runs only on the line whose idx matches. For an idx outside 1 to 24 no
            ' label changes and the colour is never evaluated.
            If idx = 1 Then frmSLSTARTLISTMOTOSMM.lblRemark1.BackColor = GetColor(col)
            ' Worked case: SetLblRemarkBackcolor(2, "green") with bMixedMotos True calls
            ' GetColor("green"), which returns Color.Lime, and that becomes the BackColor of
            ' lblRemark2 on the mixed form.
            If idx = 2 Then frmSLSTARTLISTMOTOSMM.lblRemark2.BackColor = GetColor(col)
            If idx = 3 Then frmSLSTARTLISTMOTOSMM.lblRemark3.BackColor = GetColor(col)
            If idx = 4 Then frmSLSTARTLISTMOTOSMM.lblRemark4.BackColor = GetColor(col)
            If idx = 5 Then frmSLSTARTLISTMOTOSMM.lblRemark5.BackColor = GetColor(col)
            If idx = 6 Then frmSLSTARTLISTMOTOSMM.lblRemark6.BackColor = GetColor(col)
            If idx = 7 Then frmSLSTARTLISTMOTOSMM.lblRemark7.BackColor = GetColor(col)
            If idx = 8 Then frmSLSTARTLISTMOTOSMM.lblRemark8.BackColor = GetColor(col)
            If idx = 9 Then frmSLSTARTLISTMOTOSMM.lblRemark9.BackColor = GetColor(col)
            If idx = 10 Then frmSLSTARTLISTMOTOSMM.lblRemark10.BackColor = GetColor(col)
            If idx = 11 Then frmSLSTARTLISTMOTOSMM.lblRemark11.BackColor = GetColor(col)
            If idx = 12 Then frmSLSTARTLISTMOTOSMM.lblRemark12.BackColor = GetColor(col)
            ' Each matching line passes the raw col string to GetColor, and nothing here trims it
            ' or changes its case. A value of " red", with a leading space, therefore falls
            ' through to LightGray.
            If idx = 13 Then frmSLSTARTLISTMOTOSMM.lblRemark13.BackColor = GetColor(col)
            If idx = 14 Then frmSLSTARTLISTMOTOSMM.lblRemark14.BackColor = GetColor(col)
            If idx = 15 Then frmSLSTARTLISTMOTOSMM.lblRemark15.BackColor = GetColor(col)
            If idx = 16 Then frmSLSTARTLISTMOTOSMM.lblRemark16.BackColor = GetColor(col)
            If idx = 17 Then frmSLSTARTLISTMOTOSMM.lblRemark17.BackColor = GetColor(col)
            If idx = 18 Then frmSLSTARTLISTMOTOSMM.lblRemark18.BackColor = GetColor(col)
            If idx = 19 Then frmSLSTARTLISTMOTOSMM.lblRemark19.BackColor = GetColor(col)
            If idx = 20 Then frmSLSTARTLISTMOTOSMM.lblRemark20.BackColor = GetColor(col)
            If idx = 21 Then frmSLSTARTLISTMOTOSMM.lblRemark21.BackColor = GetColor(col)
            If idx = 22 Then frmSLSTARTLISTMOTOSMM.lblRemark22.BackColor = GetColor(col)
            If idx = 23 Then frmSLSTARTLISTMOTOSMM.lblRemark23.BackColor = GetColor(col)
            ' An unknown col is not ignored. For slot 24 with col "blue" the label still changes,
            ' to LightGray, instead of keeping its old colour.
            If idx = 24 Then frmSLSTARTLISTMOTOSMM.lblRemark24.BackColor = GetColor(col)
        Else
            ' Worked case: SetLblRemarkBackcolor(1, "red") with bMixedMotos False sets the normal
            ' form's lblRemark1 to Color.Red. The mixed form's lblRemark1 keeps its previous
            ' colour.
            If idx = 1 Then frmSLSTARTLISTMOTOS.lblRemark1.BackColor = GetColor(col)
            If idx = 2 Then frmSLSTARTLISTMOTOS.lblRemark2.BackColor = GetColor(col)
            If idx = 3 Then frmSLSTARTLISTMOTOS.lblRemark3.BackColor = GetColor(col)
            If idx = 4 Then frmSLSTARTLISTMOTOS.lblRemark4.BackColor = GetColor(col)
            If idx = 5 Then frmSLSTARTLISTMOTOS.lblRemark5.BackColor = GetColor(col)
            If idx = 6 Then frmSLSTARTLISTMOTOS.lblRemark6.BackColor = GetColor(col)
            If idx = 7 Then frmSLSTARTLISTMOTOS.lblRemark7.BackColor = GetColor(col)
            If idx = 8 Then frmSLSTARTLISTMOTOS.lblRemark8.BackColor = GetColor(col)
            If idx = 9 Then frmSLSTARTLISTMOTOS.lblRemark9.BackColor = GetColor(col)
            If idx = 10 Then frmSLSTARTLISTMOTOS.lblRemark10.BackColor = GetColor(col)
            If idx = 11 Then frmSLSTARTLISTMOTOS.lblRemark11.BackColor = GetColor(col)
            ' Changing BackColor invalidates the label so it repaints. A loop over all 24 slots
            ' asks for 24 separate redraws.
            If idx = 12 Then frmSLSTARTLISTMOTOS.lblRemark12.BackColor = GetColor(col)
            If idx = 13 Then frmSLSTARTLISTMOTOS.lblRemark13.BackColor = GetColor(col)
            If idx = 14 Then frmSLSTARTLISTMOTOS.lblRemark14.BackColor = GetColor(col)
            If idx = 15 Then frmSLSTARTLISTMOTOS.lblRemark15.BackColor = GetColor(col)
            If idx = 16 Then frmSLSTARTLISTMOTOS.lblRemark16.BackColor = GetColor(col)
            If idx = 17 Then frmSLSTARTLISTMOTOS.lblRemark17.BackColor = GetColor(col)
            If idx = 18 Then frmSLSTARTLISTMOTOS.lblRemark18.BackColor = GetColor(col)
            If idx = 19 Then frmSLSTARTLISTMOTOS.lblRemark19.BackColor = GetColor(col)
            If idx = 20 Then frmSLSTARTLISTMOTOS.lblRemark20.BackColor = GetColor(col)
            If idx = 21 Then frmSLSTARTLISTMOTOS.lblRemark21.BackColor = GetColor(col)
            If idx = 22 Then frmSLSTARTLISTMOTOS.lblRemark22.BackColor = GetColor(col)
            If idx = 23 Then frmSLSTARTLISTMOTOS.lblRemark23.BackColor = GetColor(col)
            ' This is the last remark label on the normal form. An idx beyond 24 leaves every
            ' label's colour as it was, unlike an unknown colour name, which still paints the
            ' matched label gray.
            If idx = 24 Then frmSLSTARTLISTMOTOS.lblRemark24.BackColor = GetColor(col)
        End If
    End Sub
    ''' <summary>
    ''' Only the exact strings "red" and "green" pick a colour. Any other text, including an empty
    ''' string, Nothing or another spelling, gives LightGray, so a misspelt colour shows as gray and
    ''' raises no error. Whether "Red" also matches depends on the Option Compare setting for this
    ''' file.
    ''' </summary>
    Private Function GetColor(ByVal colour As String) As Color
        ' LightGray is both the default and the result for every unknown name.
        Dim ret As Color = Color.LightGray
        ' Color.Red is pure red (255, 0, 0). The Visual Basic = operator treats Nothing as equal
        ' to the empty string, so a Nothing colour is compared without an exception and simply
        ' fails this test.
        If colour = "red" Then ret = Color.Red
        ' "green" is drawn as Color.Lime (0, 255, 0), the bright green, not as Color.Green (0,
        ' 128, 0).
        If colour = "green" Then ret = Color.Lime
        ' Both tests always run. No string equals both "red" and "green", so at most one of them
        ' changes ret, and the result is one of three values: Red, Lime or LightGray.
        Return ret
    End Function


End Module

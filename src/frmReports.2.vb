Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The Tag of each node in this tree carries the numeric report key that wp_SetFilter switches
    ''' on; the node text plays no part in choosing which filters apply.
    ''' </summary>
    Friend WithEvents tvtreeReport As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Every filtered case enables the group as its very first step, and only keys 61, 64 and 71
    ''' disable it. Keys 11 to 19 never write it, so picking key 61 and then key 12 leaves the group
    ''' disabled.
    ''' </summary>
    Friend WithEvents grpFilter As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Every filtered case checks it and sets its Enabled flag to True. Keys 11 to 19 disable it,
    ''' but keys 61, 64 and 71 do not write its Enabled flag, so it keeps whatever the previous
    ''' report gave it.
    ''' </summary>
    Friend WithEvents rbFilter As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Every no-filter case checks it. No case ever sets it back to False, so moving off ShowAll
    ''' depends on rbFilter being checked and on how the radio buttons are grouped.
    ''' </summary>
    Friend WithEvents rbShowAll As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Every filtered case checks it and rewrites its label. No-filter cases never touch the label,
    ''' so after key 11 it still shows the date caption of the last filtered report.
    ''' </summary>
    Friend WithEvents rbDate As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each filtered case except key 3000 sets its label. It is disabled by every no-filter case
    ''' and also by keys 81 to 83 and 3000, which offer a date range only.
    ''' </summary>
    Friend WithEvents rbNumber As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each case that writes this box writes txtFromNo to the same value. Keys 81 to 83 and 3000
    ''' leave both boxes alone. So going from key 84 to key 81 leaves them enabled, while going from
    ''' key 11 to key 81 leaves them disabled.
    ''' </summary>
    Friend WithEvents txtToNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This box is written in exactly the same cases and to the same value as txtToNo. Once any
    ''' case has set them, the two boxes stay in step.
    ''' </summary>
    Friend WithEvents txtFromNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every filtered case enables it, the date-only keys included, and every no-filter case
    ''' disables it.
    ''' </summary>
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This picker is written in exactly the same cases and to the same value as dtpToDate, so the
    ''' two pickers are never left in different states by this method.
    ''' </summary>
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Every filtered case enables it together with the date pickers, and every no-filter case
    ''' disables it. It is the only button this method writes.
    ''' </summary>
    Friend WithEvents btnDates As System.Windows.Forms.Button

    ''' <summary>
    ''' Sets the filter controls to match the report key of the selected tree node. Each case writes
    ''' only the Enabled flags, Checked states and labels it lists, and anything a case leaves out
    ''' keeps the value from the previous selection. A new case must therefore set every control
    ''' whose state should differ from the other reports.
    ''' </summary>
    Private Sub wp_SetFilter()
        ' Precondition: a node is selected. This line runs before the Try, so a missing node or a
        ' Tag that CLng cannot convert raises to the caller instead of reaching the message box. A
        ' Tag of Nothing converts to 0, which matches no case. A fractional value rounds half to
        ' even, so "21.5" becomes 22 and picks a Bill case.
        Dim lgkey As Long = CLng(tvtreeReport.SelectedNode.Tag)
        Try
            ' There is no Case Else. A key not listed here, such as 15 or 0, leaves every control
            ' exactly as the last handled report set it.
            Select Case lgkey
                ' Keys 11 to 14 and 16 to 19 offer no filtering. ShowAll is forced on and every
                ' range control is locked, so the report runs over everything.
                Case 11
                    ' Setting Checked raises CheckedChanged when the value actually changes. Any
                    ' such handler runs here, before the Enabled flags that follow are applied.
                    rbShowAll.Checked = True
                    ' The range controls are locked one by one rather than through grpFilter, so
                    ' grpFilter.Enabled keeps what the previous report left. After key 61, 64 or
                    ' 71 it stays False, and after a filtered report it stays True.
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    ' Only Enabled changes here. Any numbers already typed in the two boxes are
                    ' kept and show again when a filtered report with number input is chosen next.
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    ' Nothing here resets the pickers' Value, so a date range chosen earlier is
                    ' kept while the pickers are disabled and reappears on the next filtered
                    ' report.
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    ' rbFilter is disabled after ShowAll is checked, so the user cannot move off
                    ' ShowAll for these reports.
                    rbFilter.Enabled = False
                ' Key 12 repeats the key-11 body line for line, and so do 13, 14 and 16 to 19. A
                ' change to the no-filter state has to be copied into all eight of these cases.
                Case 12
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False
                ' This is the same body as key 11. No label is written, so rbNumber and rbDate
                ' keep the captions of the last filtered report while they are disabled.
                Case 13
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False
                ' This is the same body as key 11. No line here clears rbDate.Checked or
                ' rbNumber.Checked, so whether either stays checked depends only on how the radio
                ' buttons are grouped.
                Case 14
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False
                ' This is the same body as key 11. Because rbFilter ends disabled here and key 61
                ' never re-enables it, choosing key 16 and then key 61 leaves both rbFilter and
                ' grpFilter disabled.
                Case 16
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False
                ' This is the same body as key 11. The Checked assignment on its first line is the
                ' only step whose order can matter, since every line after it writes only an
                ' Enabled flag.
                Case 17
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False
                ' This is the same body as key 11. Keys 18 and 19 close the run of no-filter keys
                ' that begins at 11.
                Case 18
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False
                Case 19
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    rbFilter.Enabled = False

                ' Filtered reports start in date mode. Filter and Date are checked first, and then
                ' both the number and the date inputs are enabled, so the user can switch to a
                ' number range without any other control changing.
                Case 1001
                    ' The group is re-enabled first. Keys 61, 64 and 71 disable the group rather
                    ' than rbFilter, so without this line the filter controls would stay locked
                    ' after those reports.
                    grpFilter.Enabled = True
                    ' rbFilter is checked here while it may still be disabled by keys 11 to 19.
                    ' Its Enabled flag is only restored near the end of the case. Keys 5002 to
                    ' 5008 enable it before checking it instead.
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    ' Both range kinds are enabled together. This undoes the disabling done by
                    ' keys 81 to 83 and 3000 as well as by the no-filter keys.
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    ' The number boxes are enabled even though date mode is the one checked.
                    ' Nothing in this method ties their Enabled state to which radio button is
                    ' selected.
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    ' The dates button follows the date pickers here, just as it does in every
                    ' other filtered case.
                    btnDates.Enabled = True
                    ' Between most filtered cases only these two labels differ. Keys 1001, 1002
                    ' and 72 share the Order Number and Order Date labels.
                    rbNumber.Text = "Order Number"
                    rbDate.Text = "Order Date"

                ' This is the same body as key 1001, labels included.
                Case 1002
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Order Number"
                    rbDate.Text = "Order Date"

                ' Keys 2001 and 2002 keep the order number but label the date as the received
                ' date.
                Case 2001
                    ' The enabling steps are the same as key 1001; only the date caption differs.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Order Number"
                    rbDate.Text = "Received Date"

                ' This is the same body as key 2001.
                Case 2002
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Order Number"
                    rbDate.Text = "Received Date"

                ' Keys 21, 22, 101, 102, 31, 32, 41, 42, 51 and 62 all use the Bill Number and
                ' Bill Date labels.
                Case 21
                    ' The enabling steps are the same as key 1001; only the two captions change,
                    ' to the bill pair.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' This is the same body as key 21.
                Case 22
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' Key 101 lies outside the two-digit keys but carries the key-21 body unchanged.
                Case 101
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' This is the same body as key 21.
                Case 102
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' This is the same body as key 21.
                Case 31
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' This is the same body as key 21.
                Case 32
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                Case 41
                    grpFilter.Enabled = True
                    ' Here Date is checked before Filter, the reverse of the other cases. The
                    ' final state is the same unless a CheckedChanged handler depends on that
                    ' order.
                    rbDate.Checked = True
                    rbFilter.Checked = True
                    ' From this line on, the body matches key 21 exactly.
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' This is the same body as key 21, with Filter checked before Date as in most
                ' cases.
                Case 42
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' This is the same body as key 21.
                Case 51
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' Keys 61, 64 and 71 check ShowAll and set grpFilter.Enabled to False in place of
                ' rbFilter.Enabled.
                Case 61
                    ' As in keys 11 to 19, ShowAll is checked before any control is locked. A
                    ' CheckedChanged handler therefore still sees the range controls in their
                    ' previous state.
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    ' Only the group is disabled here; rbFilter.Enabled is not written. A
                    ' following filtered key still works because those cases set grpFilter.Enabled
                    ' back to True as their first step.
                    grpFilter.Enabled = False

                ' Key 62 sits among the no-filter keys 61, 64 and 71, but it is a full filtered
                ' case with the bill captions.
                Case 62
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Bill Date"

                ' Key 63 pairs the bill number with the payment date rather than the bill date.
                Case 63
                    ' The enabling steps are the same as key 21; only the date caption differs.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Bill Number"
                    rbDate.Text = "Payment Date"

                ' This is the same body as key 61, so it also leaves rbFilter.Enabled unwritten.
                Case 64
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    grpFilter.Enabled = False

                ' This is the same body as key 61.
                Case 71
                    rbShowAll.Checked = True
                    rbNumber.Enabled = False
                    rbDate.Enabled = False
                    txtFromNo.Enabled = False
                    txtToNo.Enabled = False
                    dtpFromDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    grpFilter.Enabled = False

                ' This is the same body as key 1001. Its neighbours are key 71, a no-filter key,
                ' and key 73, which uses the payment-date caption.
                Case 72
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Order Number"
                    rbDate.Text = "Order Date"

                ' Key 73 pairs the order number with the payment date.
                Case 73
                    ' The enabling steps are the same as key 72; only the date caption differs.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Order Number"
                    rbDate.Text = "Payment Date"

                ' Keys 81 to 83 filter by date only. rbNumber is disabled and given the generic
                ' "Number" label, and only the date label differs between the three keys. The
                ' number text boxes are not written, so they keep their previous Enabled state.
                Case 81
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    ' Only the date-side controls are enabled here. rbNumber is disabled a few
                    ' lines later, after rbFilter has been enabled.
                    rbDate.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    ' rbNumber is disabled but not unchecked. rbDate was checked just above, so
                    ' the date range is the one offered.
                    rbNumber.Enabled = False
                    btnDates.Enabled = True
                    ' The generic caption is written so the disabled button does not keep a
                    ' caption from an earlier report.
                    rbNumber.Text = "Number"
                    rbDate.Text = "Service Date"

                ' This is the same body as key 81, with a different date caption.
                Case 82
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbDate.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    rbNumber.Enabled = False
                    btnDates.Enabled = True
                    rbNumber.Text = "Number"
                    rbDate.Text = "Service Assigned Date"

                ' This is the same body as key 81, with the solved-date caption.
                Case 83
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbDate.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    rbNumber.Enabled = False
                    btnDates.Enabled = True
                    rbNumber.Text = "Number"
                    rbDate.Text = "Solved Date"

                ' Keys 84 and 85 share the complaint labels and allow both range kinds.
                Case 84
                    ' The full enable list is restored here, so the number boxes come back on
                    ' after a date-only key such as 81 or 3000.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Complaint Number"
                    rbDate.Text = "Complaint Date"

                ' This is the same body as key 84.
                Case 85
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Complaint Number"
                    rbDate.Text = "Complaint Date"

                ' Keys 91 to 93 pair the card number with the AMC expiry date.
                Case 91
                    ' The enabling steps are the same as key 84, with the card and expiry
                    ' captions.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Card Number"
                    rbDate.Text = "AMC Expiry Date"

                ' This is the same body as key 91.
                Case 92
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Card Number"
                    rbDate.Text = "AMC Expiry Date"

                ' This is the same body as key 91.
                Case 93
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "Card Number"
                    rbDate.Text = "AMC Expiry Date"

                ' Key 3000 filters by installation date only. It sets no text on rbNumber, so that
                ' label stays as the previous report left it, and the number text boxes are not
                ' written.
                Case 3000
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbDate.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    ' Only the date caption is set here. After key 84 and then key 3000, rbNumber
                    ' still reads Complaint Number, only disabled.
                    rbDate.Text = "Installation Date"
                    ' rbNumber is disabled last here, after the caption write, whereas keys 81 to
                    ' 83 disable it before theirs. The end state is the same either way.
                    rbNumber.Enabled = False

                ' Keys 5001 to 5008 allow both range kinds. Their labels alternate between the PO
                ' and DC pairs.
                Case 5001
                    ' The enabling steps are the same as key 1001, with the PO captions.
                    grpFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    rbFilter.Enabled = True
                    btnDates.Enabled = True
                    ' 5001, 5002, 5005 and 5006 use the PO labels.
                    rbNumber.Text = "PO Number"
                    rbDate.Text = "PO Date"

                Case 5002
                    grpFilter.Enabled = True
                    ' From key 5002 on, rbFilter is enabled before it is checked, so these cases
                    ' never check it while it is disabled. The end state still matches key 5001.
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "PO Number"
                    rbDate.Text = "PO Date"
                ' The step order is the same as key 5002, with the DC captions.
                Case 5003
                    grpFilter.Enabled = True
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    ' 5003, 5004, 5007 and 5008 use the DC labels.
                    rbNumber.Text = "DC Number"
                    rbDate.Text = "DC Date"

                ' This is the same body as key 5003.
                Case 5004
                    grpFilter.Enabled = True
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "DC Number"
                    rbDate.Text = "DC Date"

                ' This is the same body as key 5002.
                Case 5005
                    grpFilter.Enabled = True
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "PO Number"
                    rbDate.Text = "PO Date"
                ' This is the same body as key 5002.
                Case 5006
                    grpFilter.Enabled = True
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "PO Number"
                    rbDate.Text = "PO Date"
                ' This is the same body as key 5003.
                Case 5007
                    grpFilter.Enabled = True
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "DC Number"
                    rbDate.Text = "DC Date"
                ' This is the last case in the Select. Any larger key, such as 5009, matches
                ' nothing and leaves every control unchanged.
                Case 5008
                    grpFilter.Enabled = True
                    rbFilter.Enabled = True
                    rbFilter.Checked = True
                    rbDate.Checked = True
                    rbNumber.Enabled = True
                    rbDate.Enabled = True
                    txtFromNo.Enabled = True
                    txtToNo.Enabled = True
                    dtpFromDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    rbNumber.Text = "DC Number"
                    rbDate.Text = "DC Date"
            End Select
        Catch ex As Exception
            ' Any exception from these setters, or from event handlers they trigger, is shown with
            ' a critical icon and goes no further. The controls are then left part-way through the
            ' case that failed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace

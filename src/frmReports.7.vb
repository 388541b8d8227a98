Option Strict Off
Option Explicit On
Imports Infragistics.Win.UltraWinGrid
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports ZipHelper

Namespace Organizer
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Hides report grid columns in band 0 of ugrdReports, chosen by the edition in
    ''' ModLogin.lg_Edition and by the report code i. Only columns named under the matching edition
    ''' and code are touched. An edition other than 1 to 5, or a code not listed under the edition,
    ''' leaves every column as it was.
    ''' </summary>
    Private Sub wp_SetControlEditionQueries(ByVal i As Integer)
        ' Any exception in the queries or in a column lookup ends up in the Catch. Nothing is
        ' rethrown, so the caller carries on with whatever columns were hidden before the failure.
        Try
            ' All four flags start as False and get their real values from the queries below.
            ' Every later branch reads only these locals, so the grid never asks the database
            ' again during the Select Case.
            Dim CBIsAuto, IsAutoDC, IsAutoPO, CRBIsAuto As Boolean
            ' strsql is reused for each of the four queries. Each assignment replaces the whole
            ' text before the next GetSingleValue call, so no query text carries over into the
            ' next.
            Dim strsql As String
            ' With Option Strict Off, the assignment from ModLogin.lg_Edition converts to Long
            ' implicitly. A value that cannot be converted throws into the Catch before any column
            ' is hidden.
            Dim li_Edition As Long
            ' All four department flags are read on every call, whatever the code, even though
            ' most codes use none of them. That is four single-value round trips per call, all
            ' keyed on ObjectForm.comm_lw_depID. They run before any grid change, so a database
            ' failure leaves every column visible.
            strsql = "SELECT depSerBill_IsAuto FROM Department WHERE depID = " & ObjectForm.comm_lw_depID
            ' CBool converts whatever GetSingleValue returns. A value it cannot convert throws
            ' here and reaches the Catch before any column is hidden.
            CBIsAuto = CBool(clsDataStore.Access.GetSingleValue(strsql))
            ' CRBIsAuto decides codes 101 and 102 in editions 4 and 5. It is also one of the four
            ' flags in the all-False rule for codes 51, 62 and 63. It has no effect on any other
            ' code.
            strsql = "SELECT depRBBill_IsAuto FROM Department WHERE depID = " & ObjectForm.comm_lw_depID
            CRBIsAuto = CBool(clsDataStore.Access.GetSingleValue(strsql))
            ' IsAutoDC is loaded from depNSBill_IsAuto and IsAutoPO from depLBBill_IsAuto. When
            ' changing a condition below, go by the column each query reads rather than by the
            ' variable name.
            strsql = "SELECT depNSBill_IsAuto FROM Department WHERE depID = " & ObjectForm.comm_lw_depID
            ' IsAutoDC decides codes 31 and 32 in editions 4 and 5, and it takes part in the
            ' four-flag rule. With depNSBill_IsAuto True, code 31 in edition 4 leaves all three of
            ' its series columns visible.
            IsAutoDC = CBool(clsDataStore.Access.GetSingleValue(strsql))
            strsql = "SELECT depLBBill_IsAuto FROM Department WHERE depID = " & ObjectForm.comm_lw_depID
            ' IsAutoPO decides codes 21 and 22 in editions 3, 4 and 5, and it joins the four-flag
            ' rule. With depLBBill_IsAuto True and edition 3, code 21 still hides its four DC_
            ' columns but keeps all three series columns.
            IsAutoPO = CBool(clsDataStore.Access.GetSingleValue(strsql))

            ' The edition is read once per call. Changing it while the form is open only takes
            ' effect the next time this method runs.
            li_Edition = ModLogin.lg_Edition

            ' Every branch only sets Hidden to True and none sets it back to False. A column
            ' hidden by an earlier call stays hidden here unless something else shows it again.
            Select Case li_Edition
                ' Edition 1 lists codes 84, 41, 11, 85, 42, 82, 91, 92, 93 and 12. Any other code,
                ' such as 51, leaves the Select Case with nothing hidden.
                Case 1
                    ' Edition 1.
                    Select Case i
                        ' Edition 1 code 84 hides fifteen columns, among them all three
                        ' serial-number keys and RecordNo. Edition 2 code 84 hides only five. The
                        ' two lists are separate, so editing one does not change the other.
                        Case 84
                            ' Columns are looked up by key in band 0, so this must run after the
                            ' report data has been bound to the grid. If one lookup fails, the
                            ' hides after it in the same case are skipped, so the order of these
                            ' lines decides which columns still get hidden.
                            ugrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("WarrantyType").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Capacity").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PreviousComplaintNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CardNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("AMCDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("AMCExpiryDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Model").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CardNotes").Hidden = True
                            ' These three keys come from the ws_SerialNo fields, not from
                            ' literals. Their values at call time decide which columns go, and
                            ' they must match keys that exist in band 0.
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo1).Hidden = True
                            ' RecordNo is the last hide in this case. A failed lookup on any of
                            ' the fourteen keys before it, including the three serial-number
                            ' fields, therefore leaves RecordNo visible.
                            ugrdReports.DisplayLayout.Bands(0).Columns("RecordNo").Hidden = True

                        ' Case labels are matched by value, not by their order in the block. Codes
                        ' 41 and 42 are separate cases even though both carry the same
                        ' CustomBillSeries rule.
                        Case 41
                            ' For code 41 in edition 1, Tax Amount and Net Amount are hidden
                            ' regardless of any department flag. Only CustomBillSeries depends on
                            ' CBIsAuto.
                            ugrdReports.DisplayLayout.Bands(0).Columns("Tax Amount").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Net Amount").Hidden = True
                            ' For codes 41 and 42, CustomBillSeries is kept only when CBIsAuto is
                            ' True, in every edition that lists these codes.
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        ' Edition 1 code 11 hides four columns. In edition 2 the same code hides
                        ' Priority, Fax and Type but keeps Email ID, and in edition 3 it hides
                        ' only Priority and Fax. Editions 4 and 5 have no entry for code 11.
                        Case 11
                            ugrdReports.DisplayLayout.Bands(0).Columns("Fax").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Email ID").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True

                        ' Edition 1 code 85 hides ws_SerialNo1 as well as ws_SerialNo2 and
                        ' ws_SerialNo3, along with the brand, model and capacity columns. Code 85
                        ' in editions 2 and 3 hides only the second and third serial keys, plus a
                        ' few remark columns.
                        Case 85
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingRemark").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CardNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CardNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Model").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Capacity").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo1).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("ComplaintInWarranty").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PreviousComplaintNo").Hidden = True

                        ' Code 42 leaves Tax Amount and Net Amount alone in every edition, so
                        ' CustomBillSeries is the only column this case can change.
                        Case 42
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        ' In editions 1, 4 and 5, code 82 hides only svhDate and svhAssignedDate.
                        ' In editions 2 and 3, code 82 also hides PendingReason, the second and
                        ' third serial keys and CustomerNotes.
                        Case 82
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhAssignedDate").Hidden = True

                        ' In edition 1, codes 91, 92 and 93 each hide only AmcAmount.
                        Case 91
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                        Case 92
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                        Case 93
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True

                        ' Edition 1 code 12 hides four columns. Edition 2 keeps Date_Of_Leaving
                        ' and hides the other three, and edition 3 hides only EMailId. Editions 4
                        ' and 5 have no entry for code 12.
                        Case 12
                            ugrdReports.DisplayLayout.Bands(0).Columns("Date_Of_Birth").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Date_Of_Joining").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Date_Of_Leaving").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("EMailId").Hidden = True
                    End Select
                ' Edition 2 lists codes 11, 81 to 85, 93, 41, 42, 51, 91, 92 and 12. Codes such as
                ' 21, 31 or 61 match nothing here and leave the grid unchanged.
                Case 2
                    ' Edition 2.
                    Select Case i
                        Case 11
                            ugrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Fax").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True

                        ' Edition 2 code 81 hides Region along with the serial keys, CustomerNotes
                        ' and svrDate. Edition 3 code 81 hides the same list without Region, and
                        ' editions 4 and 5 hide only svrDate.
                        Case 81
                            ugrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svrDate").Hidden = True

                        Case 82
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhAssignedDate").Hidden = True

                        ' Edition 2 code 83 also hides Region and RecordNo, which edition 3 code
                        ' 83 keeps visible. Editions 4 and 5 hide only svhCompletedDate for this
                        ' code.
                        Case 83
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhCompletedDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("RecordNo").Hidden = True

                        ' In edition 2, code 84 hides ws_SerialNo2 and ws_SerialNo3 but keeps
                        ' ws_SerialNo1, unlike edition 1, which hides all three serial keys for
                        ' this code.
                        Case 84
                            ugrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("RecordNo").Hidden = True

                        Case 85
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingRemark").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CardNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True

                        ' In edition 2, code 93 hides a much longer list than 91 and 92, which
                        ' hide only AmcAmount. Editing one of these codes does not change the
                        ' others.
                        Case 93
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("InstallationName").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("DCDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("DCNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("BillNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("BillDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PONo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PODate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerOrderNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("OrderNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("OrderDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("ParentInvoiceNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("InvoiceDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ' The two serial-key hides come after the literal keys but before
                            ' InstalledAt, InstallationDate and DeliveryDate. A key value missing
                            ' from band 0 therefore leaves those last three columns visible while
                            ' everything above is already hidden.
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("InstalledAt").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("InstallationDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("DeliveryDate").Hidden = True

                        ' Edition 2 code 41 does not hide Tax Amount or Net Amount as edition 1
                        ' does. Only CustomBillSeries changes here, and only when CBIsAuto is
                        ' False.
                        Case 41
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 42
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        ' Code 51 has no entry in edition 1, so in that edition CustomBillSeries
                        ' stays visible for this report whatever the flags are.
                        Case 51
                            ' CustomBillSeries stays visible if any one of the four department
                            ' flags is True, and is hidden only when all four are False. For
                            ' example, with IsAutoDC True and the rest False, the column stays.
                            ' Codes 62 and 63 in editions 3, 4 and 5 use the same four-flag rule.
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 91
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                        Case 92
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True

                        Case 12
                            ugrdReports.DisplayLayout.Bands(0).Columns("Date_Of_Birth").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Date_Of_Joining").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("EMailId").Hidden = True
                    End Select
                ' Edition 3 lists the most codes, and it is the only edition with entries for
                ' codes 61 and 3000. In editions 1, 2, 4 and 5, those two codes leave every column
                ' visible.
                Case 3
                    ' Edition 3.
                    Select Case i
                        Case 11
                            ugrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Fax").Hidden = True

                        ' Editions 4 and 5 apply the same IsAutoPO rule to code 21 but have no DC_
                        ' hides. The four DC_ columns are therefore touched only in edition 3.
                        Case 21
                            ' For code 21 in edition 3, the four DC_ columns are hidden
                            ' unconditionally. The series columns below are hidden only when
                            ' IsAutoPO is False.
                            ugrdReports.DisplayLayout.Bands(0).Columns("DC_DespatchTo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("DC_Through").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("DC_DocumentThrough").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("DC_From").Hidden = True
                            If IsAutoPO = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomePOSeries").Hidden = True
                            End If

                        ' Code 22 checks IsAutoPO, not CBIsAuto, although it hides the same
                        ' CustomBillSeries column that codes 41 and 42 tie to CBIsAuto. With
                        ' CBIsAuto True and IsAutoPO False, code 22 hides the column while code 41
                        ' keeps it.
                        Case 22
                            If IsAutoPO = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 41
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 42
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 51
                            ' And evaluates all four comparisons rather than stopping at the first
                            ' one that is False. They only read local Booleans, so the outcome is
                            ' the same as a short-circuit form would give.
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        ' Code 61 hides Fax and Email ID with no flag check, so these two columns
                        ' go for every department in edition 3.
                        Case 61
                            ugrdReports.DisplayLayout.Bands(0).Columns("Fax").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Email ID").Hidden = True

                        Case 62
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 63
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 81
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svrDate").Hidden = True

                        Case 82
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhAssignedDate").Hidden = True

                        Case 83
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerNotes").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhCompletedDate").Hidden = True

                        ' Edition 3 code 84 hides PendingReason and the second and third serial
                        ' keys only. It keeps Region and RecordNo, both of which edition 2 hides
                        ' for the same code.
                        Case 84
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingReason").Hidden = True

                        Case 85
                            ugrdReports.DisplayLayout.Bands(0).Columns("PendingRemark").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True

                        Case 91
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                        Case 92
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True

                        ' In edition 3, code 93 leaves AmcAmount visible, unlike codes 91 and 92
                        ' in the same edition.
                        Case 93
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo2).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns(ws_SerialNo3).Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("CustomerOrderNo").Hidden = True

                        ' Code 72 hides CompanyOrderNo and Remarks in edition 3 but only Remarks
                        ' in edition 4. Editions 1, 2 and 5 have no entry for it.
                        Case 72
                            ugrdReports.DisplayLayout.Bands(0).Columns("CompanyOrderNo").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("Remarks").Hidden = True

                        ' Code 3000 is listed only in edition 3 and hides only Type. Under any
                        ' other edition, a report opened with this code keeps Type visible.
                        Case 3000
                            ugrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True

                        Case 12
                            ugrdReports.DisplayLayout.Bands(0).Columns("EMailId").Hidden = True
                    End Select
                ' Edition 4 lists codes 83, 62, 63, 51, 41, 42, 31, 32, 101, 102, 22, 21, 82, 81,
                ' 72 and 91 to 93. Codes 31, 32, 101 and 102 appear only here and in edition 5.
                Case 4
                    ' Edition 4.
                    Select Case i
                        ' In edition 4, code 83 hides just svhCompletedDate and does no flag
                        ' check. PendingReason and CustomerNotes stay visible, unlike in editions
                        ' 2 and 3.
                        Case 83
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhCompletedDate").Hidden = True

                        Case 62
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 63
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 51
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 41
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 42
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 31
                            ' Codes 31 and 32 depend only on IsAutoDC, codes 101 and 102 only on
                            ' CRBIsAuto, and codes 21 and 22 only on IsAutoPO. Each code checks
                            ' one flag, so the other flags do not affect these columns.
                            If IsAutoDC = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomPOSeries").Hidden = True
                            End If
                        ' Code 32 hides two of code 31's three series columns under the same
                        ' IsAutoDC check and leaves the PO series column visible. With IsAutoDC
                        ' False, code 31 hides three columns and code 32 hides two.
                        Case 32
                            If IsAutoDC = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                            End If
                        Case 101
                            ' Code 101 hides three series columns, while code 102 hides only
                            ' CustomBillSeries under the same flag.
                            If CRBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomePOSeries").Hidden = True
                            End If
                        Case 102
                            If CRBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 22
                            If IsAutoPO = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 21
                            If IsAutoPO = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomePOSeries").Hidden = True
                            End If

                        Case 82
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhAssignedDate").Hidden = True

                        Case 81
                            ugrdReports.DisplayLayout.Bands(0).Columns("svrDate").Hidden = True

                        Case 72
                            ugrdReports.DisplayLayout.Bands(0).Columns("Remarks").Hidden = True

                        ' In edition 4, all three codes 91, 92 and 93 hide AmcAmount, as in
                        ' edition 1. This differs from edition 3, where code 93 keeps it, and from
                        ' edition 2, where code 93 hides a much longer list.
                        Case 91
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                        Case 92
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                        Case 93
                            ugrdReports.DisplayLayout.Bands(0).Columns("AmcAmount").Hidden = True
                    End Select

                ' Edition 5 repeats edition 4's series rules for codes 21 to 102, but it lists no
                ' entries for codes 11, 12, 72 or 91 to 93, so those reports keep all their
                ' columns in this edition. A change made to edition 4's rules is not picked up
                ' here.
                Case 5
                    ' The svhDate, svhAssignedDate, svhCompletedDate and svrDate hides for codes
                    ' 81 to 83 also match edition 4 case for case. The case order differs, but
                    ' order does not affect which case matches.
                    Select Case i
                        Case 82
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhDate").Hidden = True
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhAssignedDate").Hidden = True

                        Case 83
                            ugrdReports.DisplayLayout.Bands(0).Columns("svhCompletedDate").Hidden = True

                        Case 81
                            ugrdReports.DisplayLayout.Bands(0).Columns("svrDate").Hidden = True

                        Case 62
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 63
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 51
                            If IsAutoPO = False And CRBIsAuto = False And IsAutoDC = False And CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 41
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 42
                            If CBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If

                        Case 31
                            If IsAutoDC = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomPOSeries").Hidden = True
                            End If
                        Case 32
                            If IsAutoDC = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                            End If
                        Case 101
                            If CRBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomePOSeries").Hidden = True
                            End If
                        Case 102
                            If CRBIsAuto = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        Case 22
                            If IsAutoPO = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                            End If
                        ' Code 21 is the last entry for edition 5. With IsAutoPO True, both code
                        ' 21 and code 22 leave every series column visible in this edition, since
                        ' neither has an unconditional hide.
                        Case 21
                            If IsAutoPO = False Then
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomBillSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomDCSeries").Hidden = True
                                ugrdReports.DisplayLayout.Bands(0).Columns("CustomePOSeries").Hidden = True
                            End If

                    End Select

            End Select

        Catch ex As Exception
            ' The message box is the only report of the failure. Execution returns to the caller
            ' normally and does not say how many hides were applied.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace

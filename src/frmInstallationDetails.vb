' Records the installation of a card against an existing serial-number row, for a customer and
' product whose IDs the caller sets through the public properties before the form is saved. On
' load the form checks the user's rights, caps the date pickers to the licence expiry and fills
' the region list. Save first validates the serial number, then runs one transaction. That
' transaction copies the customer's details into a new installation address, updates the
' serial-number row with installation, AMC, invoice, region and location data, and may add three
' service reminders. A commit closes the form; any exception rolls the whole transaction back.
Namespace Organizer
Public Class frmInstallationDetails : Inherits System.Windows.Forms.Form : Implements ITransaction

    ''' <summary>
    ''' Name, address and telephone are read from the customer row by wp_GetCusDetails and then
    ''' reused by both the address insert and the serial-number update, so that method must run
    ''' before either.
    ''' </summary>
    Private ws_InstallationName As String
    Private ws_InstallationAddress As String
    Private ws_InstallationTelNo As String
    ''' <summary>
    ''' Holds the installation date already wrapped in single quotes so it can be placed straight
    ''' into SQL text.
    ''' </summary>
    Private ws_InstallationDate As String
    Private ws_SerialNo As String
    ''' <summary>
    ''' Identity returned by the InstallationAddress insert; the serial-number update writes it into
    ''' iadID, linking the two rows.
    ''' </summary>
    Private wl_InstallationAddressID As Long
    ''' <summary>
    ''' Declared as Object because it first holds a Date and is then overwritten with the quoted SQL
    ''' text of that date.
    ''' </summary>
    Private wd_ExpiryDate As Object

    ''' <summary>
    ''' One transaction object shared by the insert, update and select helpers called from wp_Add,
    ''' so their writes are committed or rolled back together.
    ''' </summary>
    Private OAccessTrans As clsDataStore.Access.Transaction = New clsDataStore.Access.Transaction
    ''' <summary>
    ''' Identifies the SerialNo row that gets updated; the duplicate check also uses it to exclude
    ''' that row from the count.
    ''' </summary>
    Private wl_SrnID As Long
    Private wl_ProID As Long
    Private wl_CusID As Long
    Private wl_CardNo As Long
    ''' <summary>
    ''' Existing remarks supplied by the caller; wp_UpdateSerialNoDetails appends the text typed on
    ''' the form before saving.
    ''' </summary>
    Private ws_Remarks As String

    '''<summary>
    ''' Get and Set SerialNo.
    '''</summary>
    Public Property SerialID() As Long
        Get
            SerialID = wl_SrnID
        End Get
        Set(ByVal Value As Long)
            wl_SrnID = Value
        End Set
    End Property

    '''<summary>
    ''' Get and Set ProductID.
    '''</summary>
    Public Property ProductID() As Long
        Get
            ProductID = wl_ProID
        End Get
        Set(ByVal Value As Long)
            wl_ProID = Value
        End Set
    End Property

    '''<summary>
    ''' Get and Set CustomerID.
    '''</summary>
    Public Property CustomerID() As Long
        Get
            CustomerID = wl_CusID
        End Get
        Set(ByVal Value As Long)
            wl_CusID = Value
        End Set
    End Property

    '''<summary>
    ''' Get and Set Card No.
    '''</summary>
    Public Property CardNo() As Long
        Get
            CardNo = wl_CardNo
        End Get
        Set(ByVal Value As Long)
            wl_CardNo = Value
        End Set
    End Property

    '''<summary>
    ''' Get and Set Remark.
    '''</summary>
    Public Property Remarks() As String
        Get
            Remarks = ws_Remarks
        End Get
        Set(ByVal Value As String)
            ws_Remarks = Value
        End Set
    End Property

    '''<summary>
    ''' This function checks the validity of controls.
    '''</summary>
    '''<returns>
    ''' Returns True if all controls are valid else returns False
    '''</returns>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' A blank serial number fails without querying; otherwise the database count decides. An
        ' exception raised by the lookup is shown here and returns False, so saving does not go
        ' ahead.
        Try
            wf_Isvalid = True
            If Trim(txtSerialNo.Text) = "" Then
                wf_Isvalid = False
                epInstallationDet.SetError(txtSerialNo, "Please enter a Serial No.")
                txtSerialNo.Focus()
            Else
                epInstallationDet.SetError(txtSerialNo, "")
                ' Besides counting, wf_CheckSerialNo stores the cleaned serial number in
                ' ws_SerialNo, which the later update writes; validation must therefore run before
                ' wp_Add.
                If wf_CheckSerialNo() <> 0 Then
                    wf_Isvalid = False
                    epInstallationDet.SetError(txtSerialNo, "Duplicate Serial No. found please enter the correct Serial No.")
                    txtSerialNo.Focus()
                Else
                    epInstallationDet.SetError(txtSerialNo, "")
                End If
            End If
            If wf_Isvalid = False Then
                Exit Function
            End If
            epInstallationDet.SetError(txtSerialNo, "")
            wf_Isvalid = True
        Catch ex As Exception
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    '''<summary>
    ''' This function inserts record into the appropriate tables.
    '''</summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Try
            ' Order matters: customer details feed the address insert, and the address ID feeds
            ' the serial-number update. Helpers rethrow their errors, so any failure lands in the
            ' Catch and undoes every write made so far.
            OAccessTrans.BeginTransaction()
            wp_GetCusDetails()
            wp_AddInstallationAddress()
            wp_UpdateSerialNoDetails()
            If wf_CheckGenerateService() = True Then
                wp_AddServices()
            End If
            OAccessTrans.CommitTransaction()
            ' Reached only after a successful commit; on failure the form stays open with the
            ' user's input intact.
            MsgBox("Card No. " & wl_CardNo & " is Installed. ", MsgBoxStyle.Information, "Card Installed")
            Me.Close()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String

        Try
            ' Loads only active regions, sorted by name; setting SelectedIndex to -1 leaves no
            ' region chosen, so the update writes 0 unless the user picks one.
            ls_SQL = "SELECT regID,regName FROM Region Where regIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY regName"
            cboRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboRegion.DisplayMember = "regName"
            cboRegion.ValueMember = "regID"
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    Private Sub frmInstallationDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_CheckRightsView()
            ' Licence types 4 and 0 leave both date pickers unbounded; every other type stops
            ' dates from going past the licence expiry.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpInstallDate.MaxDate = og_License.ExpiryDate
                dtpInvoiceDate.MaxDate = og_License.ExpiryDate
            End If
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                wp_Add()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    '''<summary>
    ''' This function is to go to the region form.
    '''</summary>
    Private Sub btnAddRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegion.Click
        Try
            ' Closes this form before opening the region form, so any unsaved input is lost; an
            ' existing region form instance is focused instead of creating a second one.
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(objfrmRegion) Then
                    objfrmRegion = New frmRegion
                    objfrmRegion.MdiParent = ow_Main
                    objfrmRegion.Show()
                Else
                    objfrmRegion.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    '''<summary>
    ''' This function refreshes the region in the combobox.
    '''</summary>
    Private Sub btnRefRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefRegion.Click
        Try
            ' Reloading the list also clears the current selection, so the user has to pick the
            ' region again.
            wp_Fill()
            cboRegion.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    '''<summary>
    ''' This function checks entered serialNo. with records stored in the database. 
    '''</summary>
    Private Function wf_CheckSerialNo() As Long
        Dim ls_sql As String
        Try
            ' Single quotes are removed rather than doubled, and the count skips this form's own
            ' row, so saving the same serial number again for this record is not treated as a
            ' duplicate.
            ws_SerialNo = Trim(txtSerialNo.Text.Replace("'", ""))
            ls_sql = "SELECT count(srnID) FROM SerialNo " & _
                     "WHERE srnSerialNumber = ? AND srnID <> ?"
            wf_CheckSerialNo = clsDataStore.Access.GetSingleValue(ls_sql, ws_SerialNo, wl_SrnID)
            Return wf_CheckSerialNo
        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Function

    Private Sub wp_GetCusDetails()
        Dim ls_SQL As String
        Dim ow_Table As DataTable = New DataTable
        Try
            ' If no customer row matches wl_CusID, the three fields keep whatever values they
            ' already held.
            ls_SQL = "SELECT cusName,cusAddress,cusTelephone FROM Customer " & _
                         " WHERE cusID = " & wl_CusID
            clsDataStore.Access.FillStatement(ls_SQL, ow_Table)

            If ow_Table.Rows.Count > 0 Then
                If ow_Table.Rows(0).IsNull("cusName") = True Then
                    ws_InstallationName = ""
                Else
                    ws_InstallationName = ow_Table.Rows(0)("cusName")
                End If
                If ow_Table.Rows(0).IsNull("cusAddress") = True Then
                    ws_InstallationAddress = ""
                Else
                    ws_InstallationAddress = ow_Table.Rows(0)("cusAddress")
                End If
                If ow_Table.Rows(0).IsNull("cusTelephone") = True Then
                    ws_InstallationTelNo = ""
                Else
                    ws_InstallationTelNo = ow_Table.Rows(0)("cusTelephone")
                End If
            End If

            'Check the fields appropriate to the table space
            If ws_InstallationName.Length > 50 Then ws_InstallationName = ws_InstallationName.Remove(50, ws_InstallationName.Length - 50)

            If ws_InstallationAddress.Length > 255 Then ws_InstallationAddress = ws_InstallationAddress.Remove(255, ws_InstallationAddress.Length - 255)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
            ow_Table = Nothing
        End Try
    End Sub

    '''<summary>
    ''' Add the record into the InstallationAddress table.
    '''</summary>
    Private Sub wp_AddInstallationAddress()
        Dim ls_SQL As String
        Try
            ' Single quotes in text values are doubled inside the literals, and the date uses the
            ' yyyy/MM/dd form; the value InsertStatement returns is kept as the new row's ID.
            ws_InstallationDate = "'" & Format(dtpInstallDate.Value.Date, "yyyy/MM/dd") & "'"
            ls_SQL = "INSERT INTO InstallationAddress(iadName,iadAddress,iadTelephone,iadFakeInstallationDate) " & _
                     " VALUES('" & Trim(ws_InstallationName.Replace("'", "''")) & "','" & Trim(ws_InstallationAddress.Replace("'", "''")) & "','" & Trim(ws_InstallationTelNo.Replace("'", "''")) & "'," & _
                               ws_InstallationDate & ")"
            wl_InstallationAddressID = OAccessTrans.InsertStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    '''<summary>
    ''' Update the record in the appropriate table.
    '''</summary>
    Private Sub wp_UpdateSerialNoDetails()
        Dim ls_SQL As String
        Dim ls_Remarks As String
        Dim ls_location As String
        Dim ls_Invoiceno As String
        Dim ls_Invoicedate As String
        Dim ll_Region As Long
        Try
            ws_InstallationDate = "'" & Format(dtpInstallDate.Value.Date, "yyyy/MM/dd") & "'"
            ' Expiry is one year after installation minus one day; for example, an installation on
            ' the 1st of a month expires on the last day of the previous month in the following
            ' year.
            wd_ExpiryDate = DateAdd(DateInterval.Year, 1, dtpInstallDate.Value.Date)
            wd_ExpiryDate = "'" & Format(DateAdd(DateInterval.Day, -1, wd_ExpiryDate), "yyyy-MM-dd") & "'"
            ls_Invoicedate = "'" & Format(dtpInvoiceDate.Value.Date, "yyyy/MM/dd") & "'"
            ' With no region selected, SelectedValue is Nothing and the row is stored with region
            ' 0.
            If IsNothing(cboRegion.SelectedValue) Then
                ll_Region = 0
            Else
                ll_Region = cboRegion.SelectedValue
            End If
            If Trim(txtRemarks.Text) = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If Trim(txtInstalledAt.Text) = "" Then
                ls_location = ""
            Else
                ls_location = Trim(txtInstalledAt.Text.Replace("'", "''"))
            End If
            If Trim(txtInvoiceNo.Text) = "" Then
                ls_Invoiceno = ""
            Else
                ls_Invoiceno = Trim(txtInvoiceNo.Text.Replace("'", "''"))
            End If
            ' The caller's remarks and the form's remarks are joined with a space and cut to 255
            ' characters by Mid; quotes are doubled only when the text is placed into the SQL
            ' below.
            ws_Remarks = ws_Remarks & " " & Trim(txtRemarks.Text)
            ws_Remarks = Mid(ws_Remarks, 1, 255)
            ' The installation date also becomes the AMC start date, and the warranty type is
            ' always written as list item 5.
            ls_SQL = "UPDATE SerialNo set srnSerialNumber = '" & ws_SerialNo & "'," & _
                             "srnInstalledDate = " & ws_InstallationDate & "," & _
                             "srnInstalledRemarks = '" & ls_Remarks & "'," & _
                             "iadID = " & wl_InstallationAddressID & "," & _
                             "srnAmcDate = " & ws_InstallationDate & ", " & _
                             "srnAmcExpireDate = " & wd_ExpiryDate & "," & _
                             "srnInstallationName = '" & ws_InstallationName.Replace("'", "''") & "'," & _
                             "srnInstallationAddress = '" & ws_InstallationAddress.Replace("'", "''") & "'," & _
                             "srnInstallationTelephone = '" & ws_InstallationTelNo.Replace("'", "''") & "'," & _
                             "srnParentInvoiceDate = " & ls_Invoicedate & "," & _
                             "srnParentInvoiceNo = '" & ls_Invoiceno & "'," & _
                             "srnWarrantyType_lstID = 5," & _
                             "srnRemarks = '" & ws_Remarks.Replace("'", "''") & "'," & _
                             "RegID = " & ll_Region & _
                             ",srnInstalledAT = '" & ls_location & "'" & _
                             " WHERE srnID = " & wl_SrnID
            OAccessTrans.UpdateStatement(ls_SQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '''<summary>
    ''' Check the automatic generation of services.
    '''</summary>
    Private Function wf_CheckGenerateService() As Boolean
        Dim ls_SQL As String
        Try
            ' Reads the product's service flag through the open transaction and converts it to
            ' Boolean; this decides whether wp_AddServices runs.
            ls_SQL = "SELECT proPMServiceRequired FROM Product WHERE proID = " & wl_ProID
            wf_CheckGenerateService = OAccessTrans.GetSingleValue(ls_SQL)
            Return wf_CheckGenerateService
        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
    End Function

    '''<summary>
    ''' Add service records into the ServiceReminder table.
    '''</summary>
    Private Sub wp_AddServices()
        Dim ls_SQL As String
        Dim ld_Date As String
        Dim li_i As Long
        Dim ld_Count As Double
        Try
            ' Creates three reminders, at 3, 6 and 9 months after the installation date; for
            ' example, an installation in January gives reminders in April, July and October.
            For li_i = 0 To 2
                Select Case li_i
                    Case 0
                        ld_Count = 3
                    Case 1
                        ld_Count = 6
                    Case 2
                        ld_Count = 9

                End Select

                ' DateAdd with months clamps to the last valid day, so an installation on the 30th
                ' of November gives a first reminder at the end of February.
                ld_Date = Format(DateAdd(DateInterval.Month, ld_Count, dtpInstallDate.Value.Date), "yyyy-MM-dd")
                ls_SQL = "INSERT INTO ServiceReminder(cusId,srnID,svrDate) " & _
                                  "VALUES(" & wl_CusID & "," & wl_SrnID & ",'" & ld_Date & "')"
                OAccessTrans.InsertStatement(ls_SQL)

            Next li_i

        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
            ld_Count = Nothing
            ld_Date = Nothing
        End Try
    End Sub

    '''<summary>
    ''' Check permission for given user profile. 
    '''</summary>
    '''<remarks>
    ''' If user has permission, then Links will be visible.
    ''' else permission denied message will appear
    '''</remarks>
    Private Sub wp_CheckRightsView()
        Dim ls_sql As String
        Dim l_IsVisible As Boolean
        Try
            ' Rights are read for the Master_Parameter module and the logged-in profile. They
            ' affect only the add-region button; on an error the message is shown and the button
            ' keeps its designer state.
            ls_sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & eModules.Master_Parameter & " AND proID = ?"
            l_IsVisible = clsDataStore.Access.GetSingleValue(ls_sql, log_ProfileID)
            If l_IsVisible = True Then
                btnAddRegion.Enabled = True
            Else
                btnAddRegion.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_sql = Nothing
            l_IsVisible = False
        End Try
    End Sub
End Class
End Namespace

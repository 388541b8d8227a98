' Licence dialog that shows a machine-bound product key, checks and stores the licence and AMC
' keys the user types, and builds a licence request for sending. On load, a product key is built
' from the edition-dependent plan, the drive serial number and the app version, and the saved keys
' are read back into their boxes. Registration compares the typed licence key with one regenerated
' from the same drive serial, and the AMC key is checked against the licence key box. The copy
' menu offers clipboard, mail and Notepad routes, each building the same request text from
' txtProductKey and wl_Edition, then closing the form.
Imports Microsoft.Win32
Imports System.Management
Namespace Organizer
Public Class frmLicence
    ''' <summary>
    ''' Edition label used in the request text and mail subject; the load handler sets it to "
    ''' Premium " only when lg_Edition is 4, and otherwise it stays empty, so those outputs then
    ''' name no edition.
    ''' </summary>
    Private wl_Edition As String = ""
    Private Sub frmLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
        ' Runs before the saved keys are read, so if it throws, the two key boxes below are left
        ' unfilled as well.
        wp_showPKey()
        Dim lp_lic As New clsLkey  'Dummy variable for license info

        ' The saved licence and AMC keys are shown unchanged, so the user can see them or register
        ' them again.
        Dim ls_lkey = wf_ReadIni_LicenseKey("LKey")  'Read the saved license key 
        Me.txtLicenceKey.Text = ls_lkey

        Dim ls_amckey = wf_ReadIni_LicenseKey("AMCKey")  'Read the saved AMC license key 
        Me.txtAMCKey.Text = ls_amckey
        lp_lic = Nothing

        Select Case lg_Edition
            Case 4
                wl_Edition = " Premium "
        End Select

        Catch ex As Exception
            ' Where the drive serial cannot be read the screen still opens, with no product key.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    ''' <summary>
    ''' Builds the product key the user sends when asking for a licence: plan and client type come
    ''' from lg_Edition, the drive serial comes from clsLkey, and clsPKey turns that serial into the
    ''' final part of the key.
    ''' </summary>
    Private Sub wp_showPKey()             'Displaying the product key , showing 
        Dim ll_Plan As Long
        Dim ll_Client As Long

        ' Only editions 3 and 4 are mapped; for any other value ll_Plan and ll_Client keep their
        ' Long default of 0 and are passed on as such.
        Select Case lg_Edition
            Case 3
                ll_Plan = clsLkey.eEdition.Standard_Service
                ll_Client = clsLkey.eClientType.None
            Case 4
                ll_Plan = clsLkey.eEdition.Premium
                ll_Client = clsLkey.eClientType.None
        End Select

        Dim lp_lic As New clsLkey  'Dummy variable for license info
        Dim lp_pkey As New clsPKey 'Variable for Pkey class 
        Dim ls_hdid As String      'Variable for Hdid

        ' wp_UpdateLkey calls GetDriveSerialNumber with the same plan and client mapping, so both
        ' keys are derived from the same input.
        ls_hdid = lp_lic.GetDriveSerialNumber(ll_Plan, ll_Client)

        ' The layout is prefix, a hyphen, Application.ProductVersion, a slash, then the key part,
        ' e.g. P-V/K for prefix P, version V and key part K.
        Dim ls_ProductKey = lp_lic.GetPrifix(ll_Plan, ll_Client) & "-" & Application.ProductVersion & "/" & lp_pkey.getPKey(ls_hdid)

        lp_lic = Nothing
        Me.txtProductKey.Text = ls_ProductKey
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            wp_UpdateLkey()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the typed licence key by regenerating the expected key from this machine's drive
    ''' serial and comparing it with the trimmed text; only an exact match is registered.
    ''' </summary>
    Private Sub wp_UpdateLkey()   ' Updating the license key 
        Dim lp_lic As New clsLkey  'Dummy variable for license info
        Dim ll_Plan As Long
        Dim ll_Client As Long

        ' Blank or whitespace-only input is rejected before the drive serial is read.
        If Trim(txtLicenceKey.Text) = "" Then
            MsgBox("Invalid Licence key !!!", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Must match the mapping in wp_showPKey, or the expected key would come from different
        ' plan and client values than the product key the user sent.
        Select Case lg_Edition
            Case 3
                ll_Plan = clsLkey.eEdition.Standard_Service
                ll_Client = clsLkey.eClientType.None
            Case 4
                ll_Plan = clsLkey.eEdition.Premium
                ll_Client = clsLkey.eClientType.None
        End Select

        Dim ls_hdid = lp_lic.GetDriveSerialNumber(ll_Plan, ll_Client)
        Dim ls_lickey As String = lp_lic.GetLicenceKey(ls_hdid)

        If ls_lickey = Trim(txtLicenceKey.Text) Then
            ' On success both boxes are locked, the product key box is replaced by a status text,
            ' and the shared bg_IsTrial flag is set to False.
            lp_lic.RegisterLicenseKey(ls_lickey)     ' Registering the license key
            txtLicenceKey.Enabled = False
            txtProductKey.Text = "Registered Product"
            txtProductKey.Enabled = False
            bg_IsTrial = False
            MsgBox("Product Registered Successfully !", MsgBoxStyle.Information, "Registration Successful") 'Prompt for successfull registration
        Else
            MsgBox("Invalid Licence Key", MsgBoxStyle.Critical)   ' Invalid license key 
        End If
        lp_lic = Nothing
    End Sub

    ''' <summary>
    ''' Opens the given target through the shell, so a web address goes to its default handler, with
    ''' a maximized window requested; failures show in a message box instead of propagating.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim ps As New Process
            Dim psi As New ProcessStartInfo
            psi.FileName = ProcessName
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized
            ps.StartInfo = psi
            Process.Start(psi)
            ps.Dispose()
            psi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

    End Sub
    ''' <summary>
    ''' Puts the request text on the clipboard for pasting into mail. It takes the product key box
    ''' as it stands, so after registration the text holds the status text instead of a key.
    ''' </summary>
    Private Sub wp_button_copy()

        Clipboard.Clear()

        ' The Payment, Old License and Official Use fields are left blank for the user or the
        ' receiver to fill in.
        Dim ls_ini = "----------Product Details---------------------------" & vbNewLine & _
        vbNewLine & "Product Name : Organizer " & vbNewLine & _
        "Edition : " & wl_Edition & vbNewLine & _
        "Version : " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & vbNewLine & _
        "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbNewLine & _
        "Product Key :" & vbNewLine & txtProductKey.Text & vbNewLine & vbNewLine & _
        "----------Registered  To----------------------------" & vbNewLine & vbNewLine & _
        "Name : " & comm_sw_depName & vbNewLine & vbNewLine & _
        "Address : " & comm_sw_depAddress & _
        vbNewLine & vbNewLine & vbNewLine & vbNewLine & _
        "----------Payment Details---------------------------" & vbNewLine & _
        "Amount : " & vbNewLine & "Date : " & vbNewLine & _
        "Cheque No. : " & vbNewLine & "Bank/Branch : " & vbNewLine & vbNewLine & vbNewLine & _
        "----------Old License-------------------------------" & vbNewLine & _
        "Old License Key in case of format" & vbNewLine & vbNewLine & "License Key : " & vbNewLine & vbNewLine & _
        "AMC Key : " & vbNewLine & vbNewLine & "User Name : " & vbNewLine & vbNewLine & _
        "----------For Official Use Only---------------------" & vbNewLine & vbNewLine & _
        "AMC Expires On : " & vbNewLine & vbNewLine & "Verified By : "
        Clipboard.SetText(ls_ini)
        MsgBox("Product key copied to clipboard, please use CTRL + V or Paste to paste the details in your mail", MsgBoxStyle.Information, "ORGANiZER")

    End Sub

    ''' <summary>
    ''' Round trip on clsLkey: builds an AMC key for a fixed date and Premium support with empty
    ''' extra arguments, then reads the date and support type back from that same key and shows each
    ''' in turn.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim LpLLkey As New clsLkey
        Dim ls_amckey As String = ""
        Dim LdAmcDate As Date = "01/02/2010"
        ls_amckey = LpLLkey.GetAMCKey(LdAmcDate, clsLkey.eAMCType.Premium, "", "")
        MsgBox(ls_amckey)
        MsgBox(LpLLkey.getAmcDate(ls_amckey))

        ' Any support type outside the three known values goes to the error message.
        Select Case LpLLkey.getSupportType(ls_amckey)
            Case clsLkey.eAMCType.Basic
                MsgBox("basic support")
            Case clsLkey.eAMCType.Standard
                MsgBox(" Standard support")
            Case clsLkey.eAMCType.Premium
                MsgBox(" Premium support")
            Case Else
                MsgBox("Error support type")
        End Select
        LpLLkey = Nothing
    End Sub

    Private Sub btnUpdateAmcKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAmcKey.Click
        Try
            wp_UpdateAmcKey()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the typed AMC key against the current licence box text, untrimmed, and stores it
    ''' through RegisterAMCKey only when IsvalidAMCKey accepts the pair; the licence key itself is
    ''' not checked again here.
    ''' </summary>
    Private Sub wp_UpdateAmcKey()
        Dim LpLLkey As New clsLkey
        Dim ls_amckey As String = Me.txtAMCKey.Text
        Dim ls_lkey As String = Me.txtLicenceKey.Text

        If LpLLkey.IsvalidAMCKey(ls_amckey, ls_lkey) Then
            LpLLkey.RegisterAMCKey(ls_amckey)
            Me.txtAMCKey.Enabled = False
            MsgBox("AMC Key  Registered Successfully !", MsgBoxStyle.Information, "Registration Successful") 'Prompt for successfull registration
        Else
            MsgBox("Invalid Licence Key", MsgBoxStyle.Critical)   ' Invalid license key 
        End If
        LpLLkey = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub picExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cmCopy menu at (2,2) inside picButton, just in from its top-left corner.
    ''' </summary>
    Private Sub picButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picButton.Click
        Try
            Dim ls_tempPos As Point
            ls_tempPos = New Point

            ls_tempPos.X = 2
            ls_tempPos.Y = 2

            cmCopy.Show(picButton, ls_tempPos)
            ls_tempPos = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor covers the shell start; because wp_ProcessInfo catches its own errors, the
    ''' arrow cursor comes back even when the start fails.
    ''' </summary>
    Private Sub lblGalbetia_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblGalbetia.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example/Organizer?Source=Organizer_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsclipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsclipboard.Click
        wp_button_copy()
        ' The form is closed right after each send action, so every menu choice ends the dialog.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens a new mail item through Outlook automation with recipient, subject and request body
    ''' filled in, then Display shows it for the user to edit and send; nothing is sent here. There
    ''' is no Try block, so an error here reaches tsOutlook_Click and the form stays open.
    ''' </summary>
    Private Sub wp_Mail()

        Dim lp_Outlook As Outlook.Application
        Dim lp_OMail As Outlook.MailItem

        lp_Outlook = New Outlook.ApplicationClass
        lp_OMail = lp_Outlook.CreateItem(Outlook.OlItemType.olMailItem)
        lp_OMail.To = "support@vendor.example"
        ' The subject ends with wl_Edition, so edition 4 appends " Premium " and other editions
        ' append nothing.
        lp_OMail.Subject = "License request for Organizer " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & wl_Edition

        lp_OMail.Body = "----------Product Details----------------------------" & vbNewLine & _
        vbNewLine & "Product Name : Organizer " & vbNewLine & _
        "Edition : " & wl_Edition & vbNewLine & _
        "Version : " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & vbNewLine & _
        "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbNewLine & _
        "Product Key :" & vbNewLine & txtProductKey.Text & vbNewLine & vbNewLine & _
        "----------Registered  To----------------------------" & vbNewLine & vbNewLine & _
        "Name : " & comm_sw_depName & vbNewLine & vbNewLine & _
        "Address : " & comm_sw_depAddress & _
        vbNewLine & vbNewLine & vbNewLine & vbNewLine & _
        "----------Payment Details---------------------------" & vbNewLine & _
        "Amount : " & vbNewLine & "Date : " & vbNewLine & _
        "Cheque No. : " & vbNewLine & "Bank/Branch : " & vbNewLine & vbNewLine & vbNewLine & _
        "----------Old License-------------------------------" & vbNewLine & _
        "Old License Key in case of format" & vbNewLine & vbNewLine & "License Key :" & vbNewLine & vbNewLine & _
        "AMC Key :" & vbNewLine & vbNewLine & "User Name :" & vbNewLine & vbNewLine & _
        "----------For Official Use Only---------------------" & vbNewLine & vbNewLine & _
        "AMC Expires On :" & vbNewLine & vbNewLine & "Verified By :"

        lp_OMail.Display()
    End Sub
    ''' <summary>
    ''' Pastes the same request text into a new Notepad window. The clipboard is filled first, Shell
    ''' returns the started process ID, and AppActivate brings that window forward by ID.
    ''' </summary>
    Private Sub wp_Notepad()

        Try
            Dim li_retVal As Object

            Clipboard.Clear()

            Dim ls_ini = "----------Product Details---------------------------" & vbNewLine & _
            vbNewLine & "Product Name : Organizer " & vbNewLine & _
            "Edition : " & wl_Edition & vbNewLine & _
            "Version : " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & vbNewLine & _
            "Request Date : " & Format(Today.Date, "dd/MMM/yy") & vbNewLine & _
            "Product Key : " & vbNewLine & txtProductKey.Text & vbNewLine & vbNewLine & _
            "----------Registered  To----------------------------" & vbNewLine & vbNewLine & _
            "Name : " & comm_sw_depName & vbNewLine & vbNewLine & _
            "Address : " & comm_sw_depAddress & _
            vbNewLine & vbNewLine & vbNewLine & vbNewLine & _
            "----------Payment Details---------------------------" & vbNewLine & _
            "Amount : " & vbNewLine & "Date : " & vbNewLine & _
            "Cheque No. : " & vbNewLine & "Bank/Branch : " & vbNewLine & vbNewLine & vbNewLine & _
            "----------Old License-------------------------------" & vbNewLine & _
            "Old License Key in case of format" & vbNewLine & vbNewLine & "License Key : " & vbNewLine & vbNewLine & _
            "AMC Key : " & vbNewLine & vbNewLine & "User Name : " & vbNewLine & vbNewLine & _
            "----------For Official Use Only---------------------" & vbNewLine & vbNewLine & _
            "AMC Expires On : " & vbNewLine & vbNewLine & "Verified By : "

            Clipboard.SetText(ls_ini)
            li_retVal = Shell("Notepad.exe", vbNormalFocus)
            AppActivate(li_retVal)

            ' SendKeys types into whichever window is active, so the paste goes last, after the
            ' clipboard is set and Notepad is activated.
            SendKeys.Send("^V")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Mail route; the form closes once the draft is shown.
    ''' </summary>
    Private Sub tsOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsOutlook.Click
        wp_Mail()
        Me.Close()
    End Sub

    Private Sub tstextfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstextfile.Click

        wp_Notepad()
        Me.Close()
    End Sub

    Private Sub txtProductKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductKey.TextChanged

    End Sub
End Class
End Namespace

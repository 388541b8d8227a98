' Holds application-wide state in a VB Module, so every member is shared and usable without
' qualification anywhere in the Organizer namespace. It keeps one field per form, the active
' company and year settings, and three enumerations of numeric codes. Most form fields start as
' Nothing and must be assigned before use. The fields declared with New are built when the module
' is first accessed. Enum members carry explicit numbers, so reordering them keeps their codes,
' but changing a number changes the value every caller stores or compares.
Namespace Organizer
Module ObjectForm
    Public objfrmmain As frmMain
    Public objfrmEmployee As frmEmployee
    Public objfrmPCompany As frmPCompany
    Public objfrmParameter As frmParameter
    Public objfrmRegion As frmRegion
    Public objfrmProduct As frmProduct
    Public objfrmCustomer As frmCustomer
    Public objfrmTax As frmTax

    Public objfrmDBOrder As frmDirectBilling_Order
    Public objfrmDBReceiving As frmDirectBilling_Receiving
    Public objfrmDBInstallation As frmDirectBilling_Installation


    Public objfrmSMOrder As frmStockMaintainance_Order
    Public objfrmSMReceiving As frmStockMaintainance_Receiving
    Public objfrmSMCheckStock As frmStockMaintainance_CheckStock

    Public objfrmLBPurchaseOrder As frmLocalBilling_PO
    Public objfrmLBDeliveryChallan As frmLocalBilling_DC
    Public objfrmLBBill As frmLocalBilling_Bill
    Public objfrmLBInstallation As frmLocalBilling_Installation
    ''' <summary>
    ''' Declared with New, so this instance exists from first access of the module and is shared by
    ''' every caller, unlike the neighbouring fields, which stay Nothing until assigned.
    ''' </summary>
    Public objfrmLBNonstockProduct As New frmLBBillProductNonStock

    Public objfrmRBPurchaseOrder As frmRetailBilling_PO
    Public objfrmRBDeliveryChallan As frmRetailBilling_DC
    Public objfrmRBBill As frmRetailBilling_Bill
    Public objfrmRBInstallation As frmRetailBilling_Installation
    ''' <summary>
    ''' Eagerly created like the local billing counterpart above, so both billing flows each have
    ''' their own shared instance from the start.
    ''' </summary>
    Public objfrmRBNonstockProduct As New frmRBBillProductNonStock

    Public objfrmNonStockProduct As frmNonStockProduct

    ''' <summary>
    ''' These two are also constructed up front; code that reuses them gets the same instance and
    ''' any state left on it from earlier use.
    ''' </summary>
    Public objfrmPODetails As New frmPurchaseOrderDetail
    Public objfrmNSProductNonStock As New frmNSPOProductNonStock

    Public objfrmNSPurchaseOrder As frmNonStock_PO
    Public objfrmNSDeliveryChallan As frmNonStock_DC
    Public objfrmNSBill As frmNonStock_Bill

    Public objfrmCustomerPayment As frmCustomerPayment
    Public objfrmUnclearedCheques As frmUnclearedCheques
    Public objfrmParentPayment As frmParentPayment

    Public objfrmComplaint As frmComplaint
    Public objfrmServiceAssign As frmServiceAssign
    Public objfrmServiceSolved As frmServiceSolved
    Public objfrmNewAMC As frmNewAMC
    Public objfrmRenewAMC As frmRenewAMC
    Public objfrmCardNo As frmCardNo
    Public objfrmServiceBill As frmService_Bill
    Public objfrmSBNonstockProduct As frmSBProductNonStock

    Public objfrmReports As frmReports
    Public objfrmDashboard As frmDashBoard

    Public objfrmProfile As frmProfile
    Public objfrmUser As frmUser
    Public objfrmChangePassword As frmChangePassword

    'Active Company and Year Name Settings

    Public comm_lw_depID As Int64 = 100
    ''' <summary>
    ''' Initialised to empty strings, so string operations on them never meet Nothing; gs_Dialog and
    ''' comm_sw_YearName have no initialiser and start as Nothing.
    ''' </summary>
    Public comm_sw_depName As String = ""
    Public comm_sw_depAddress As String = ""
    Public gs_Dialog As String
    Public wl_foldername As String = ""
    Public comm_sw_TaxNo As String = ""
    Public comm_sw_YearName As String
    ''' <summary>
    ''' Starts at 6 rather than 0, so anything that reads the year before one is chosen gets this
    ''' fixed ID.
    ''' </summary>
    Public comm_lw_YearID As Int64 = 6

    Public objfrmDBInstallationReport As frmDB_InstallationReport
    Public objfrmLBInstallationReport As frmLB_InstallationReport
    Public objfrmRBInstallationReport As frmRB_InstallationReport
    Public objfrmAMCLetterReport As frmAMCLetter_Report
    Public objfrmCallSlip As frmCallSlip_Report

    ''' <summary>
    ''' Without initialisers, the flag starts False and the login name starts as Nothing.
    ''' </summary>
    Public comm_bw_Laptop As Boolean
    Public comm_sw_Login As String

    ''' <summary>
    ''' Numbered 1 through 46 without gaps, in declaration order; a new member needs its own
    ''' explicit number, or it takes the previous value plus one.
    ''' </summary>
    Public Enum eModules
        Master_Employee = 1
        Master_ParentCompany = 2
        Master_Parameter = 3
        Master_Product = 4
        Master_Customer = 5
        Master_Tax = 6
        DB_Order = 7

        DB_Receiving = 8
        DB_Installation = 9
        SM_Order = 10
        SM_Receiving = 11
        SM_CheckStock = 12
        LB_PO = 13
        LB_DC = 14
        LB_Bill = 15
        LB_Installation = 16
        RB_PO = 17
        RB_DC = 18
        RB_Bill = 19
        RB_Installation = 20
        Master_NonStock = 21
        NS_PO = 22
        NS_DC = 23
        NS_Bill = 24
        Cus_Payment = 25
        Uncleared_Cheques = 26
        Parent_Payment = 27
        Service_Complaint = 28
        Service_Assign = 29
        Service_Solved = 30
        Service_NewAMC = 31
        Service_RenewAMC = 32
        Service_CardNo = 33
        Service_Bill = 34
        Reports = 35
        Dashboard = 36
        Tools_Backup = 37
        Tools_Restore = 38
        Tools_SwitchCompany = 39
        Tools_SwitchYear = 40
        Tools_ControlPanel = 41
        Tools_AddFinYear = 42
        Profile = 43
        User = 44
        Tools_Settings_RegisterTo = 45
        'Force Logout
        Force_Logout = 46

    End Enum

    ''' <summary>
    ''' The retail billing members come last, as 12 to 14, so numeric order does not follow the
    ''' grouping by billing type; existing numbers should stay fixed.
    ''' </summary>
    Public Enum eLastNo
        Complaint = 1
        DirectBillingOrder = 2
        LocalBillingOrder = 3
        LocalBillingPO = 4
        LocalBillingDC = 5
        LocalBillingBill = 6
        CardNo = 7
        NonStockPO = 8
        NonStockDC = 9
        NonStockBill = 10
        ServiceBill = 11
        RetailBillingPO = 12
        RetailBillingDC = 13
        RetailBillingBill = 14

    End Enum

    ''' <summary>
    ''' Values are not contiguous, so converting an arbitrary integer to this type can produce a
    ''' value that matches no member.
    ''' </summary>
    Public Enum esysParent
        WarrantyType = 3
        ComplaintType = 20
        Capacity = 22
        PaymentMode = 23
        StockType = 26
        CustomerPriority = 27
        CustomerType = 28
    End Enum


End Module
End Namespace

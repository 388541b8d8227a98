Namespace Organizer
''' <summary>
''' What every transaction form (orders, POs, DCs, bills, service, payments) does with its record.
''' </summary>
Public Interface ITransaction
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill()
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface

''' <summary>
''' What every master form (employee, customer, product, tax ...) does with its record.
''' </summary>
Public Interface IMaster
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill()
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface
End Namespace

Namespace Organizer
Public Class clsLkey

    ''' <summary>
    ''' Builds "O", then a two-letter edition code, then C or S for client or server (nothing for
    ''' None), then the volume serial of drive C:. Professional, Server and serial 1A2B3C4D give
    ''' "OPCS1A2B3C4D".
    ''' </summary>
    Public Function GetDriveSerialNumber(ByVal EditionType As eEdition, ByVal ClientType As eClientType) As String
        Dim oDisk As Management.ManagementObject
        Dim FullPathToDrive As String
        Dim ls_Temp As String = "O"
        Select Case EditionType
            Case eEdition.Basic_Bill
                ls_Temp &= "BB"
            Case eEdition.Basic_Service
                ls_Temp &= "BS"
            Case eEdition.Professional
                ls_Temp &= "PC"
            Case eEdition.Standard_Bill
                ls_Temp &= "SB"
            Case eEdition.Standard_Service
                ls_Temp &= "SS"
            Case eEdition.Premium
                ls_Temp &= "RC"
        End Select

        Select Case ClientType
            Case eClientType.Client
                ls_Temp &= "C"
            Case eClientType.Server
                ls_Temp &= "S"
            Case eClientType.None
                ls_Temp &= ""
        End Select
        ' Only drive C: is queried, whatever drive the program runs from.
        FullPathToDrive = "Win32_LogicalDisk=" & Chr(34) & "C:" & Chr(34)
        oDisk = New Management.ManagementObject(FullPathToDrive)
        Return ls_Temp & oDisk.Item("VolumeSerialNumber")
    End Function

    ''' <summary>
    ''' Uses the same edition prefix as GetDriveSerialNumber, but no ClientType adds a letter: only
    ''' None is matched, and it appends nothing.
    ''' </summary>
    Public Function GetPrifix(ByVal EditionType As eEdition, ByVal ClientType As eClientType) As String
        Dim ls_Temp As String = "O"
        Select Case EditionType
            Case eEdition.Basic_Bill
                ls_Temp &= "BB"
            Case eEdition.Basic_Service
                ls_Temp &= "BS"
            Case eEdition.Standard_Bill
                ls_Temp &= "SB"
            Case eEdition.Standard_Service
                ls_Temp &= "SS"
            Case eEdition.Professional
                ls_Temp &= "PC"
            Case eEdition.Premium
                ls_Temp &= "RC"
        End Select

        Select Case ClientType
            Case eClientType.None
                ls_Temp &= ""
        End Select
        Return ls_Temp
    End Function

    Public Enum eEdition
        Basic_Service = 3
        Standard_Service = 7
        Basic_Bill = 9
        Standard_Bill = 4
        Professional = 5
        Premium = 6
        
    End Enum

    Public Enum eClientType
        None = 1
        Client = 2
        Server = 3
    End Enum

    Public Enum eAMCType
        Basic = 1
        Standard = 2
        Premium = 3
    End Enum

    ''' <summary>
    ''' Needs at least 11 characters, or Substring throws. Each group is a sum of character codes
    ''' plus a constant. For "OPCS1A2B3C4D" the sum is 777+2=779, padded to "0779", followed by
    ''' 226+500, 367+10, 483+180 and 361+1129, giving "0779-726-377-663-1490".
    ''' </summary>
    Public Function GetLicenceKey(ByVal HDDNo As String)

        Dim lg_Index, lg_total, lg_len As Long
        Dim ls_Str1, ls_Temp As String
        lg_total = 0
        ls_Str1 = ""
        lg_total = 0

        For lg_Index = 0 To HDDNo.Length - 1
            lg_total = lg_total + Asc(HDDNo.Substring(lg_Index, 1))
        Next
        lg_total = lg_total + 2
        ls_Temp = lg_total.ToString
        lg_len = ls_Temp.Length
        ' Only a three-digit total is padded, so the first group is not always four characters.
        If lg_len = 3 Then
            ls_Temp = "0" & ls_Temp
        End If
        ls_Str1 = ls_Temp
        lg_total = Asc(HDDNo.Substring(0, 1)) + Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(2, 1)) + 500
        ls_Str1 = ls_Str1 & "-" & lg_total.ToString
        lg_total = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 10
        ls_Str1 = ls_Str1 & "-" & lg_total.ToString
        lg_total = Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(4, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(6, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(8, 1)) + Asc(HDDNo.Substring(9, 1)) + Asc(HDDNo.Substring(10, 1)) + 180
        ls_Str1 = ls_Str1 & "-" & lg_total.ToString
        lg_total = Asc(HDDNo.Substring(1, 1)) + Asc(HDDNo.Substring(3, 1)) + Asc(HDDNo.Substring(5, 1)) + Asc(HDDNo.Substring(7, 1)) + Asc(HDDNo.Substring(9, 1)) + 1129
        ls_Str1 = ls_Str1 & "-" & lg_total.ToString
        Return ls_Str1
    End Function

    ''' <summary>
    ''' Failures are shown in a critical message box instead of being passed to the caller.
    ''' RegisterAMCKey does the same under "AMCKey".
    ''' </summary>
    Public Sub RegisterLicenseKey(ByVal LicenseKey As String)
        Try
            wf_WriteINI_LicenseKey("LKey", LicenseKey)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Public Sub RegisterAMCKey(ByVal AMCKey As String)
        Try
            wf_WriteINI_LicenseKey("AMCKey", AMCKey)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses GetAMCKey's date layout. At 1-based positions, 15 and 17 hold day+13, 7 and 10 hold
    ''' month+22, and 2 and 4 hold the two-digit year+46. For 2025-03-31 these read 44, 25 and 71,
    ''' giving 31, 3 and 2025.
    ''' </summary>
    Public Function getAmcDate(ByVal AMCKey As String) As Date
        Dim lg_Day As Long = 0
        Dim lg_Month As Long = 0
        Dim lg_Year As Long = 0
        Dim ls_Day As String = ""
        Dim ls_Month As String = ""
        Dim ls_Year As String = ""


        lg_Day = 0
        lg_Month = 0
        lg_Year = 0
        ls_Day = Mid(AMCKey, 15, 1) + Mid(AMCKey, 17, 1)
        ls_Month = Mid(AMCKey, 7, 1) + Mid(AMCKey, 10, 1)
        ls_Year = Mid(AMCKey, 2, 1) + Mid(AMCKey, 4, 1)

        lg_Day = CDbl(ls_Day) - 13
        lg_Month = CDbl(ls_Month) - 22
        ' Only years 2000 to 2053 round-trip, because 53+46=99 is the largest value that keeps two
        ' digits.
        lg_Year = CDbl(ls_Year) - 46 + 2000

        Return CDate(lg_Year.ToString + "-" + lg_Month.ToString + "-" + lg_Day.ToString)
    End Function

    ''' <summary>
    ''' Position 20 holds the support type. The digit is cast to eAMCType without a range check, and
    ''' a non-digit makes CLng throw.
    ''' </summary>
    Public Function getSupportType(ByVal AMCKey As String) As eAMCType
        Dim lg_SType As Long
        lg_SType = CLng(Mid(AMCKey, 20, 1))
        Return lg_SType
    End Function

    ''' <summary>
    ''' Builds four five-character groups. They mix the offset expiry date, digits of the licence
    ''' key's character sum, a seed from the previous AMC key, a checksum and the support type.
    ''' </summary>
    Public Function GetAMCKey(ByVal ExpiryDate As Date, ByVal SupportType As eAMCType, Optional ByVal Lkey As String = "", Optional ByVal OldAMCKey As String = "")
        Dim ls_AMCKey As String = OldAMCKey
        Dim lg_AMCTotal As Long = 0
        Dim ls_Day As String = ""
        Dim ls_Month As String = ""
        Dim ls_Year As String = ""

        Dim ls_LicenseKey As String = ""
        Dim ls_Key As String = ""
        Dim lg_AMTotal As Long = 0
        Dim lgc_total As Long = 0
        Dim lgc_Section1, lgc_section2, lgc_section3, lgc_Section4 As String

        Dim lg_Index As Short
        Dim lg_Total As Long = 0
        Dim ls_Temp As String = ""
        Dim ls_HDDNo As String
        Dim lgc_HDDNo As String
        Dim lgl_serialNo As Long
        Dim lg_Client As Long

        ' These offsets keep the day (14-44) and the month (23-34) at two digits for every valid
        ' date.
        ls_Day = ExpiryDate.Day + 13
        ls_Month = ExpiryDate.Month + 22
        ls_Year = Mid(ExpiryDate.Year, 3, 2)
        ls_Year = CInt(ls_Year) + 46

        ls_Temp = ""
        lg_Total = 0
        lg_Index = 0

        ' An unlisted edition such as Standard_Service leaves lgl_serialNo and lg_Client at 0.
        ' That matches no case in GetDriveSerialNumber, so the identifier is just "O" plus the
        ' serial.
        Select Case lg_Edition
            Case eEdition.Basic_Service
                lgl_serialNo = eEdition.Basic_Service
                lg_Client = eClientType.None

            Case eEdition.Premium
                lgl_serialNo = eEdition.Premium
                lg_Client = eClientType.None

            Case eEdition.Standard_Bill
                lgl_serialNo = eEdition.Standard_Bill
                lg_Client = eClientType.None

            Case eEdition.Professional
                lgl_serialNo = eEdition.Professional
                lg_Client = eClientType.None

            Case eEdition.Basic_Bill
                lgl_serialNo = eEdition.Basic_Bill
                lg_Client = eClientType.None

        End Select


        ' Without Lkey, the licence key is derived from this machine's drive.
        If Lkey = "" Then
            ls_HDDNo = GetDriveSerialNumber(lgl_serialNo, lg_Client)
            ls_Key = GetLicenceKey(ls_HDDNo)
        Else
            ls_Key = Lkey
        End If

        ' ls_Temp is the licence key's character-code sum padded to four digits, the part
        ' IsvalidAMCKey checks. For example, "0779-726-377-663-1490" sums to 1080.
        For lg_Index = 1 To ls_Key.Length
            lg_Total = lg_Total + Asc(Mid(ls_Key.ToString, lg_Index, 1))
        Next lg_Index
        ls_Temp = lg_Total.ToString
        ls_Temp = Pad0(ls_Temp, 4)
        lgc_HDDNo = GetLicenceKey(ls_Key)

        ' The old key, or an empty string, is saved under "AMCKey"; the new key is only returned.
        wf_WriteINI_LicenseKey("AMCKey", ls_AMCKey)

        ' A first key uses the seed "12345"; later keys use the previous key's character-code sum
        ' padded to five digits.
        If ls_AMCKey = "" Then
            ls_AMCKey = "12345"
        Else
            '--Get AMCKey total value
            For lg_Index = 1 To ls_AMCKey.Length
                lg_AMCTotal = lg_AMCTotal + Asc(Mid(ls_AMCKey, lg_Index, 1))
            Next lg_Index
            ls_AMCKey = Pad0(lg_AMCTotal, 5)
        End If

        For lg_Index = 1 To ls_Key.Length
            lg_AMTotal = lg_AMTotal + Asc(Mid(ls_Key.ToString, lg_Index, 1))
        Next lg_Index

        ' Asc of a number reads its first digit. For 2025-03-31 the day and month each add 51
        ' ("3") and the year adds 50 ("2").
        lgc_total = lg_AMTotal + Asc(ExpiryDate.Day) + Asc(ExpiryDate.Month) + Asc(ExpiryDate.Year)

        For lg_Index = 1 To ls_AMCKey.Length
            lgc_total = lgc_total + Asc(Mid(ls_AMCKey.ToString, lg_Index, 1))
        Next lg_Index

        ' By 1-based position: seed digits are at 1, 5, 11, 13 and 14; the year at 2 and 4; the
        ' month at 7 and 10; the day at 15 and 17; licence-sum digits at 3, 8, 9 and 16; checksum
        ' digits at 19 and 21-23; the support type at 20.
        lgc_Section1 = Mid(ls_AMCKey, 1, 1) & Mid(ls_Year, 1, 1) & Mid(ls_Temp, 1, 1) & Mid(ls_Year, 2, 1) & Mid(ls_AMCKey, 2, 1)
        lgc_section2 = Mid(ls_Month, 1, 1) & Mid(ls_Temp, 2, 1) & Mid(ls_Temp, 3, 1) & Mid(ls_Month, 2, 1) & Mid(ls_AMCKey, 3, 1)
        lgc_section3 = Mid(ls_AMCKey, 4, 1) & Mid(ls_AMCKey, 5, 1) & Mid(ls_Day, 1, 1) & Mid(ls_Temp, 4, 1) & Mid(ls_Day, 2, 1)
        lgc_Section4 = Mid(CStr(lgc_total), 1, 1) & SupportType & Mid(CStr(lgc_total), 2, 1) & Mid(CStr(lgc_total), 3, 1) & Mid(CStr(lgc_total), 4, 1)
        ls_Key = lgc_Section1 + "-" + lgc_section2 + "-" + lgc_section3 + "-" + lgc_Section4
        Return ls_Key
    End Function

    ''' <summary>
    ''' Only the four licence-sum digits decide the result. They are taken from where GetAMCKey put
    ''' them and compared with Lkey's padded character sum; an empty Lkey expects "0000".
    ''' </summary>
    Public Function IsvalidAMCKey(ByVal AMCKey As String, Optional ByVal Lkey As String = "") As Boolean
        '--Get the original calculation
        '--Get the Edition of the user
        '--Get the key
        Dim ls_Index As Short
        Dim ls_HDDNo As String
        Dim ls_AMCKey As String
        Dim ls_Key As String
        Dim lgl_serialNo As Long
        Dim lg_Client As Long

        Dim ls_CKey As String
        Dim lg_Total As Long
        Dim ls_Temp As String
        Dim lg_Index As Long = 0
        lg_Total = 0

        ls_Key = Mid(AMCKey, 1, 5)
        ls_Temp = Mid(AMCKey, 7, 5)
        ls_AMCKey = Mid(AMCKey, 13, 5)

        ls_CKey = Mid(ls_Key, 3, 1) & Mid(ls_Temp, 2, 2) & Mid(ls_AMCKey, 4, 1)
        ' Collects the five seed digits in their original order.
        Dim ls_CAMCKey As String = Mid(ls_Key, 1, 1) + Mid(ls_Key, 5, 1) + Mid(ls_Temp, 5, 1) + Mid(ls_AMCKey, 1, 2)

        '--Initialise values
        ls_Key = ""
        lg_Total = 0
        ls_Temp = ""
        lg_Index = 0

        Select Case lg_Edition
            Case eEdition.Basic_Service
                lgl_serialNo = eEdition.Basic_Service
                lg_Client = eClientType.None

            Case eEdition.Basic_Bill
                lgl_serialNo = eEdition.Basic_Bill
                lg_Client = eClientType.None
        End Select

        Dim lckey1 As String = Lkey
        For lg_Index = 1 To lckey1.Length
            lg_Total = lg_Total + Asc(Mid(lckey1.ToString, lg_Index, 1))
        Next lg_Index
        ls_Temp = lg_Total.ToString
        ls_Temp = Pad0(ls_Temp, 4)
        If ls_CKey <> ls_Temp Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Left-pads with zeros up to place characters; longer strings are unchanged. Pad0("779", 4)
    ''' gives "0779".
    ''' </summary>
    Private Function Pad0(ByVal str1 As String, ByVal place As Long)
        Dim lg_Counter As Short
        Dim ls_Str1 As String = str1
        For lg_Counter = str1.Length To place - 1
            ls_Str1 = "0" + ls_Str1
        Next lg_Counter
        Return ls_Str1
    End Function
End Class
End Namespace

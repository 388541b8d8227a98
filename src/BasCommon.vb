Namespace Organizer
''' <summary>
''' The start of the program and the globals that the forms share.
''' </summary>
Module BasCommon
    Public ow_Main As frmMain
    Public og_License As New ClsLicense
    Public Const gc_ApplicationName As String = "ORGANiZER"
    Public Product_Name As String = "ORGANiZER"
    Public Product_Edition As String = "Trial"
    Public BackupPath As String = ""
    Public BackupEnable As Boolean
    Public gs_MajorVer As String = ""
    Public gs_MinorVer As String = ""
    Public gs_BuildVer As String = ""
    Public gs_SessionID As String = ""

    Public Enum App_EditionEnum
        Basic = 1
        Standard = 2
        Professional = 3
    End Enum

    ''' <summary>
    ''' Sets the version globals, creates the main window and shows the trial splash, whose
    ''' "I agree" shows the main window; the main window asks for the login.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim lo_Version As Version = GetType(frmMain).Assembly.GetName().Version
        gs_MajorVer = CStr(lo_Version.Major)
        gs_MinorVer = CStr(lo_Version.Minor)
        gs_BuildVer = CStr(lo_Version.Build)
        ow_Main = My.Forms.frmMain
        objfrmmain = ow_Main
        My.Forms.frmSplash.Show()
        Application.Run(New ApplicationContext)
    End Sub

    ''' <summary>
    ''' True when the text holds a character that a search string cannot hold: ' * [ ]
    ''' </summary>
    Public Function HasSpecialChr(ByVal Text As String) As Boolean
        Return Text.IndexOfAny(New Char() {"'"c, "*"c, "["c, "]"c}) >= 0
    End Function
End Module

''' <summary>
''' The licence the program runs under: its expiry date and the number of users it allows.
''' </summary>
Public Class ClsLicense
    Public ExpiryDate As Date
    Public NoOfUsers As Long
End Class
End Namespace

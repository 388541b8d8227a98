' Builds the connection strings the program uses, and reads, writes and deletes the settings they
' depend on, which are kept in Organizer.ini and Organizer.License beside the executable.
' wf_connection and wf_ConnectionDepartment choose SQL Server or a Jet .mdb file from the shared
' flags lg_LicenseType, lg_Edition and bg_Laptop. They then fetch the server, credentials or
' folder through the INI readers. Those readers go through INIReadWrite with a "<<Not Defined>>"
' or empty default, and some of them write a default folder on first read and then read again. The
' read and write helpers show errors in a message box instead of raising them, while the delete
' helpers let exceptions reach the caller.
Namespace Organizer
Module modConnection

    Public Function wf_connection() As String
        ' Function to connect with Prime
        ' Returns : OleDbConnection String

        If lg_LicenseType = 3 Or lg_Edition = 5 Then
            wf_connection = "Persist Security Info=False;User ID=" & wf_ReadINI_SQLUserID() & ";" & _
            "password=" & wf_ReadINI_SQLPassword() & ";Initial Catalog=" & _
            wf_ReadINI_SQLDBName() & ";Data Source=" & wf_ReadINI_SQLServer() & ""

        ElseIf bg_Laptop = True Then
            wf_connection = "Provider=microsoft.jet.oledb.4.0;" & _
                            "data source=" & wf_ReadINI_Laptop_Local() & "\DB\AirCare.mdb;" & _
                            "JET OLEDB:Database Password=<database-password>;"


        ElseIf bg_Laptop = False Then
            ' The non-laptop folder comes from wf_ReadINI_DBPath, which may first write the
            ' bundled "\100" folder into [App] Path if the key is empty.
            wf_connection = "Provider=microsoft.jet.oledb.4.0;" & _
                           "data source=" & wf_ReadINI_DBPath() & "\DB\AirCare.mdb;" & _
                           "JET OLEDB:Database Password=<database-password>;"


        End If
    End Function

    ''' <summary>
    ''' The path is fixed, so the result does not depend on the INI or on any of the mode flags.
    ''' </summary>
    Public Function wf_Connection_Temp() As String
        ' Function to connect with Prime
        ' Returns : OleDbConnection String
        wf_Connection_Temp = "Provider=microsoft.jet.oledb.4.0;" & _
                       "data source=C:\Temp\Organizer\DB\AirCare.mdb;" & _
                       "JET OLEDB:Database Password=<database-password>;"
    End Function
    ''' <summary>
    ''' The values come from whatever is currently typed into the frmAdminSql text boxes, not from
    ''' the INI. The user ID and password therefore appear exactly as entered, with no decryption
    ''' step.
    ''' </summary>
    Public Function wf_SQL_Connection_Temp() As String
        ' Function to connect with Prime
        ' Returns : OleDbConnection String
        wf_SQL_Connection_Temp = "Persist Security Info=False;User ID=" & frmAdminSql.txtuserid.Text & ";" & _
        "password=" & frmAdminSql.txtpwd.Text & ";Initial Catalog=" & _
        frmAdminSql.txtdbname.Text & ";Data Source=" & frmAdminSql.txtServer.Text & ""
    End Function
    ''' <summary>
    ''' The folder of the running assembly is the base for every path in this module. For example,
    ''' an executable in C:\Apps\Organizer gives C:\Apps\Organizer\Organizer.ini.
    ''' </summary>
    Public sl_ApplicationPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    Public sl_INIPath As String = sl_ApplicationPath & "\Organizer.ini"

    ''' <summary>
    ''' The license keys live in their own file, so the license helpers never touch Organizer.ini.
    ''' </summary>
    Public sl_LicenceKeyPath As String = sl_ApplicationPath & "\Organizer.License"
    Public Function wf_ReadINI() As String
        Dim sl_PathIniValue As String = ""
        Dim sl_ServerIniValue As String = ""
        Try
            sl_PathIniValue = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "<<Not Defined>>")
            sl_ServerIniValue = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Server", "<<Not Defined>>")
            ' The default is filled in only when neither a database folder nor a SQL server is
            ' configured, and only if the bundled database exists under "\100". The "\100"
            ' subfolder is written, as it is the folder that holds "DB\AirCare.mdb".
            If sl_PathIniValue = "<<Not Defined>>" And sl_ServerIniValue = "<<Not Defined>>" Then
                If System.IO.File.Exists(sl_ApplicationPath & "\100" & "\DB\AirCare.mdb") = True Then
                    INIReadWrite.INIWrite(sl_INIPath, "App", "Path", sl_ApplicationPath & "\100")
                End If
            End If

            ' The key is read again so that the returned value includes a default written just
            ' above. If nothing was written, the result is still "<<Not Defined>>".
            sl_PathIniValue = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "<<Not Defined>>")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        ' If an exception occurs, the function returns whatever was read before the failure, or ""
        ' if the first read failed.
        Return sl_PathIniValue
    End Function
    ''' <summary>
    ''' The return type is Object, and the value is the raw INI text, "&lt;&lt;Not Defined&gt;&gt;"
    ''' when the key is absent. Callers must convert or compare it themselves.
    ''' </summary>
    Public Function wf_ReadINI_Laptop()
        Dim wl_IniValue As Object = ""
        Try
            wl_IniValue = INIReadWrite.INIRead(sl_INIPath, "OfflineEnabled", "Offline", "<<Not Defined>>")
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Return wl_IniValue
    End Function
    Public Function wf_ReadINI_DBPath() As String
        Dim sl_Path As String = ""
        Try


            ' The default here is "" rather than the sentinel, so a missing key and an empty value
            ' both trigger the bundled-folder check below. Unlike wf_ReadINI, this function does
            ' not look at the SQL server setting.
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "")
            If sl_Path = "" Then
                If System.IO.File.Exists(sl_ApplicationPath & "\100" & "\DB\AirCare.mdb") = True Then
                    wf_WriteINI_DBPath(sl_ApplicationPath & "\100")
                End If
            End If
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "App", "Path", "")
            ' If an exception occurs, the function shows the message and falls through without
            ' returning, so the caller gets Nothing.
            Return sl_Path
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Organizer")
        End Try
    End Function
    Public Function wf_ReadIni_LicenseKey(ByVal KeyCode As String)
        Dim keyPath As String
        Dim strResult As String = ""
        keyPath = ""
        Try
            ' The lookup uses the [License] section of Organizer.License with KeyCode as the key
            ' name. An absent key yields "", and an exception yields Nothing after the message
            ' box.
            keyPath = INIReadWrite.INIRead(sl_LicenceKeyPath, "License", KeyCode, "")
            strResult = keyPath
            Return strResult
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Organizer")
        End Try
    End Function
    Public Sub wf_WriteINI_LicenseKey(ByVal KeyCode As String, ByVal keyPath As String)
        Try
            ' This writes KeyCode into the same [License] section that wf_ReadIni_LicenseKey
            ' reads, so a value written here is what that reader returns.
            INIReadWrite.INIWrite(sl_LicenceKeyPath, "License", KeyCode, keyPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Organizer")
        End Try
    End Sub
    Public Sub wf_WriteINI_Laptop(ByVal LaptopEnabled As String)
        ' Function to Write in the INI file
        Try
            INIReadWrite.INIWrite(sl_INIPath, "OfflineEnabled", "Offline", LaptopEnabled)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Public Sub wf_WriteINI_Laptop_Local(ByVal LocalPath As String)
        ' Function to Write in the INI file
        Try
            INIReadWrite.INIWrite(sl_INIPath, "Laptop", "Local_DB", LocalPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Public Sub wf_DeleteINI_BackupPath()
        ' Like the other delete helpers, this has no error handling, so any exception from
        ' INIDelete propagates to the caller.
        INIReadWrite.INIDelete(sl_INIPath, "Backup", "Path")
    End Sub

    Public Sub wf_DeleteINI_Laptop_Local()
        INIReadWrite.INIDelete(sl_INIPath, "Laptop", "Local_DB")
    End Sub
    Public Sub wf_DeleteINI_Laptop_Server()
        INIReadWrite.INIDelete(sl_INIPath, "Laptop", "Server_DB")
    End Sub


    Public Function wf_ConnectionDepartment() As String
        ' Function to connect with Prime
        ' Returns : OleDbConnection String

        If lg_Edition = 5 Then
            wf_ConnectionDepartment = "Persist Security Info=False;User ID=" & wf_ReadINI_SQLUserID() & ";" & _
            "password=" & wf_ReadINI_SQLPassword() & ";Initial Catalog=" & _
            wf_ReadINI_SQLCompanyName() & ";Data Source=" & wf_ReadINI_SQLServer() & ""


        ElseIf bg_Laptop = True Then
            ' Both Jet branches open Department.mdb directly in the configured folder, with no
            ' "\DB" subfolder as AirCare.mdb has.
            wf_ConnectionDepartment = "Provider=microsoft.jet.oledb.4.0;" & _
                                      "data source=" & wf_ReadINI_Laptop_Local_Multidepartment() & "\Department.mdb;" & _
                                      "JET OLEDB:Database Password=<database-password>;"


        ElseIf bg_Laptop = False Then
            wf_ConnectionDepartment = "Provider=microsoft.jet.oledb.4.0;" & _
                                      "data source=" & wf_ReadINI_DepartmentPath() & "\Department.mdb;" & _
                                      "JET OLEDB:Database Password=<database-password>;"

        End If
    End Function

    '' Function to connect with Department mdb

    Public Function wf_ReadINI_DepartmentPath() As String
        Dim sl_Path As String = ""
        Try
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "MultiDepartment", "Path", "<<Not Defined>>")
            If sl_Path = "<<Not Defined>>" Then
                ' The test looks for the bundled AirCare.mdb under "\100", but the value written
                ' is the application folder itself, so Department.mdb is then expected directly
                ' beside the executable.
                If System.IO.File.Exists(sl_ApplicationPath & "\100" & "\DB\AirCare.mdb") = True Then
                    wf_WriteINI_DepartmentPath(sl_ApplicationPath)
                End If
            End If
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "MultiDepartment", "Path", "<<Not Defined>>")
            ' The result is "<<Not Defined>>" when the key is still missing, and Nothing if an
            ' exception occurred.
            Return sl_Path
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Public Sub wf_WriteINI_DepartmentPath(ByVal ActualPath As String)
        ' Function to Write in the INI file
        Try
            INIReadWrite.INIWrite(sl_INIPath, "MultiDepartment", "Path", ActualPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Public Function wf_GetValue(ByVal Query As String) As Double
        Dim cmd As OleDb.OleDbCommand
        Try
            ' Using disposes the connection even when the query or the conversion throws.
            Using con As New OleDb.OleDbConnection(wf_connection)
            cmd = New OleDb.OleDbCommand(Query, con)
            con.Open()
            ' ExecuteScalar returns the first column of the first row. A count query returning an
            ' Integer 7 becomes 7.0. No rows gives Nothing, which CDbl turns into 0. A NULL value
            ' (DBNull) makes CDbl throw, which leads to the message box and a result of 0, the
            ' Double default.
            wf_GetValue = CDbl(cmd.ExecuteScalar)
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function
    '' Function to Write in the INI file
    Public Sub wf_WriteINI_DBPath(ByVal ActualPath As String)

        Try
            ' This writes the key read by wf_ReadINI and wf_ReadINI_DBPath, so changing it
            ' redirects the non-laptop AirCare.mdb connection on the next call to wf_connection.
            INIReadWrite.INIWrite(sl_INIPath, "App", "Path", ActualPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub


    Public Function wf_ReadINI_Laptop_Server() As String
        Dim sl_Path As String = ""
        Try
            ' The value is "<<Not Defined>>" when absent and stays "" if the read throws. The same
            ' pattern holds for the other laptop readers below.
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "Laptop", "Server_DB", "<<Not Defined>>")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Return sl_Path

    End Function
    Public Function wf_ReadINI_Laptop_Server_Multidepartment() As String
        Dim sl_Path As String = ""
        Try
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "Laptop", "Server_MultiDepartment", "<<Not Defined>>")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Return sl_Path
    End Function

    Public Function wf_ReadINI_Laptop_Local() As String
        Dim sl_Path As String = ""
        Try
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "Laptop", "Local_DB", "<<Not Defined>>")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Return sl_Path


    End Function

    Public Sub wf_WriteINI_Laptop_Server(ByVal ServerPath As String)
        ' Function to Write in the INI file
        Try
            INIReadWrite.INIWrite(sl_INIPath, "Laptop", "Server_DB", ServerPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Public Sub wf_DeleteINI_DBPAth()
        INIReadWrite.INIDelete(sl_INIPath, "App", "Path")
    End Sub

    Public Function wf_ReadINI_Laptop_Local_Multidepartment() As String
        Dim sl_Path As String = ""
        Try
            ' This is the folder that wf_ConnectionDepartment uses for Department.mdb in laptop
            ' mode.
            sl_Path = INIReadWrite.INIRead(sl_INIPath, "Laptop", "Local_MultiDepartment", "<<Not Defined>>")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Return sl_Path


    End Function

    Public Sub wf_DeleteINIDepartmentPath()
        ' The section name is written "Multidepartment" here, while the reader and writer use
        ' "MultiDepartment".
        INIReadWrite.INIDelete(sl_INIPath, "Multidepartment", "Path")
    End Sub

    Public Sub wf_DeleteINI_Laptop_Local_MultiDepartment()
        INIReadWrite.INIDelete(sl_INIPath, "Laptop", "Local_MultiDepartment")
    End Sub
    Public Sub wf_WriteINI_Laptop_Local_MultiDepartment(ByVal LocalPath As String)
        ' Function to Write in the INI file
        Try
            INIReadWrite.INIWrite(sl_INIPath, "Laptop", "Local_MultiDepartment", LocalPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Public Sub wf_DeleteINI_Laptop_Server_MultiDepartment()
        INIReadWrite.INIDelete(sl_INIPath, "Laptop", "Server_MultiDepartment")
    End Sub
    Public Sub wf_WriteINI_Laptop_Server_MultiDepartment(ByVal ServerPath As String)
        ' Function to Write in the INI file
        Try
            INIReadWrite.INIWrite(sl_INIPath, "Laptop", "Server_MultiDepartment", ServerPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Public Function wf_ReadINI_SQLUserID() As String
        ' Function to read info from the INI file
        Dim sl_IniValue As String = ""
        Try
            ' The value is returned as stored, with no decryption, and is "<<Not Defined>>" when
            ' the key is missing. An exception gives Nothing.
            sl_IniValue = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "UserID", "<<Not Defined>>")
            If Not sl_IniValue = "" And Not sl_IniValue = "<<Not Defined>>" Then
                sl_IniValue = sl_IniValue

            End If
            Return sl_IniValue
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    Public Function wf_ReadINI_SQLPassword() As String
        ' Function to read info from the INI file
        Dim sl_IniValue As String = ""
        Try
            ' An empty default means a missing password stays "" and is never passed to Decrypt.
            ' Any stored value is decrypted before it is placed in a connection string. If
            ' decryption throws, the message box is shown and the function returns Nothing.
            sl_IniValue = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Password", "")
            If sl_IniValue <> "" Then
                sl_IniValue = ClsEncryptDecrypt.Decrypt(sl_IniValue)
            End If
            Return sl_IniValue
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    Public Function wf_ReadINI_SQLDBName() As String
        ' Function to read info from the INI file
        Dim sl_IniValue As String = ""
        Try
            ' This supplies the Initial Catalog for wf_connection. The department connection reads
            ' its catalog from [MultiDepartment] instead.
            sl_IniValue = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "DatabaseName", "<<Not Defined>>")
            If Not sl_IniValue = "" And Not sl_IniValue = "<<Not Defined>>" Then
                sl_IniValue = sl_IniValue
            End If
            Return sl_IniValue
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Public Function wf_ReadINI_SQLCompanyName() As String
        ' Function to read info from the INI file
        Dim sl_IniValue As String = ""
        Try
            ' Despite the function's name, this reads DatabaseName from the [MultiDepartment]
            ' section, and wf_ConnectionDepartment uses it as the SQL catalog.
            sl_IniValue = INIReadWrite.INIRead(sl_INIPath, "MultiDepartment", "DatabaseName", "<<Not Defined>>")
            If Not sl_IniValue = "" And Not sl_IniValue = "<<Not Defined>>" Then
                sl_IniValue = sl_IniValue
            End If
            Return sl_IniValue
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Public Function wf_ReadINI_SQLServer() As String
        ' Function to read info from the INI file
        Dim sl_IniValue As String = ""

        Try
            ' The same [SqlServer] Server key is checked by wf_ReadINI, where any configured value
            ' stops the bundled "\100" folder from being written as the default.
            sl_IniValue = INIReadWrite.INIRead(sl_INIPath, "SqlServer", "Server", "<<Not Defined>>")
            If Not sl_IniValue = "" And Not sl_IniValue = "<<Not Defined>>" Then
                sl_IniValue = sl_IniValue
            End If

            Return sl_IniValue
        Catch ex As Exception
            ' This error box carries the title "EQMS", unlike the other helpers in this module.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Function

End Module
End Namespace

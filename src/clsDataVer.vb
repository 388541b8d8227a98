' Applies numbered upgrades to the database schema and its seed data. wf_DataVersion takes a
' version number and runs the one private step that matches 3, 4, 5 or 6. For any other number it
' does nothing and returns False. Each step creates its own clsDataStore.Access.Transaction, sends
' literal SQL strings through it in a fixed order, commits at the end and rolls back on any
' exception. Steps 3, 5 and 6 show their own error in a message box, while step 4 rethrows to
' wf_DataVersion, which shows it there. Later steps rely on columns added by earlier ones; for
' example, step 6 inserts empIsActive, which step 5 adds, so the steps assume ascending order.
Namespace Organizer
Module clsDataVer
    ''' <summary>
    ''' Runs exactly one upgrade step per call. The Boolean result is True only on the version 6
    ''' path; versions 3, 4 and 5 fall out of the Select and return the default False, even when
    ''' they succeed.
    ''' </summary>
    Public Function wf_DataVersion(ByVal DataVersion As Long) As Boolean
        Try
            Select Case DataVersion
                Case 3
                    wf_DataVersion3()
                Case 4
                    wf_DataVersion4()
                Case 5
                    wp_dataVersion5()
                Case 6
                    wp_dataVersion6()
                    ' This is reached once wp_dataVersion6 returns. That method catches its own
                    ' errors, so True comes back whether its transaction committed or was rolled
                    ' back.
                    Return True
            End Select

        Catch ex As Exception
            ' Only exceptions that escape a step land here, which in practice means those rethrown
            ' by wf_DataVersion4. The function then returns False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
    ''' <summary>
    ''' Renames two lookup labels by fixed key. Both UPDATEs commit together, or neither does.
    ''' </summary>
    Private Sub wf_DataVersion3()
        Dim TRN As New clsDataStore.Access.Transaction
        Try
            TRN.BeginTransaction()
            'Update
            TRN.UpdateStatement("UPDATE sysParent SET pstName='Complaint Type' WHERE pstID = 20")
            TRN.UpdateStatement("UPDATE Modules SET ModName='Parameter' WHERE ModId = 3")
            TRN.CommitTransaction()
        Catch ex As Exception
            ' The rollback undoes whichever of the two updates already ran. The error is shown to
            ' the user and not rethrown, so the caller sees a normal return.
            TRN.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds five reporting views, widens an Employee column, and adds five columns only where
    ''' they are missing. Everything runs in one transaction, and on failure it is rolled back and
    ''' rethrown.
    ''' </summary>
    Private Sub wf_DataVersion4()
        Dim TRN As New clsDataStore.Access.Transaction
        Dim dt As New DataTable
        ' Reused across the five column checks. It is reset to True before each check and cleared
        ' when the target column is found.
        Dim IsAlter As Boolean
        Dim SQL_str As String


        ' One loop variable per column check below. Each holds a DataColumn from the schema-only
        ' table filled just before its loop.
        Dim dcol As DataColumn
        Dim dcol1 As DataColumn
        Dim dcol2 As DataColumn
        Dim dcol3 As DataColumn
        Dim dcol4 As DataColumn

        Try
            TRN.BeginTransaction()
            'update Table
            TRN.UpdateStatement("DROP VIEW AMC_Letter")
            ' Customer is the left-most table, so customers without a serial number still appear,
            ' with NULL serial, order and department fields. The chain runs through SerialNo, then
            ' OrderDetail, then OrderHeader, to reach the department.
            TRN.UpdateStatement("CREATE VIEW AMC_Letter AS SELECT Customer.cusName, Customer.cusAddress, Customer.cusTelephone, SerialNo.SrnModelName, SerialNo.srnBrandName, SerialNo.srnTon, SerialNo.srnSerialNumber, SerialNo.srnCardNo, SerialNo.srnAmcExpireDate, Department.depName, Department.depAddress,  SerialNo.srnAmcAmount, SerialNo.srnID, SerialNo.srnCancelledDate FROM (((Customer LEFT JOIN SerialNo ON Customer.cusID = SerialNo.cusID) LEFT JOIN OrderDetail ON SerialNo.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) LEFT JOIN Department ON OrderHeader.depID = Department.depID")
            TRN.UpdateStatement("DROP VIEW DB_Order")
            ' ParentCompany is joined twice. Once directly on the order header, and once under the
            ' alias PC_Product through the product's company, so both company names can appear in
            ' one row. Product capacity text comes from sysChild.
            TRN.UpdateStatement("CREATE VIEW DB_Order AS SELECT OrderHeader.orhNumber, OrderHeader.orhCompanyOrderNo, OrderHeader.orhDate, OrderHeader.orhBillingName, " & _
                                " OrderHeader.orhBillingAddress, OrderHeader.orhDeliveryName, OrderHeader.orhDeliveryAddress, ParentCompany.pcoName, ParentCompany.pcoAddress, PC_Product.pcoName, Product.proName, sysChild.lstName, OrderDetail.ordQty, OrderDetail.ordRate, OrderDetail.ordAmount, OrderHeader.orhPaymentDate, " & _
                                " OrderHeader.orhAmount, OrderHeader.orhBank, OrderHeader.orhPaymentNo, OrderHeader.orhCancelledDate, Department.depName, Department.depAddress, OrderHeader.orhAmountBilled, OrderHeader.orhID " & _
                                " FROM  (((((OrderHeader LEFT JOIN OrderDetail ON OrderHeader.orhID = OrderDetail.orhID) LEFT JOIN ParentCompany ON OrderHeader.pcoID = ParentCompany.pcoID) " & _
                                " LEFT JOIN Product ON OrderDetail.proID = Product.proID) " & _
                                " LEFT JOIN ParentCompany AS PC_Product ON Product.pcoID = PC_Product.pcoID) LEFT JOIN sysChild ON Product.proCapacity_lstID = sysChild.lstID) LEFT JOIN Department ON OrderHeader.depID = Department.depID")
            TRN.UpdateStatement("DROP VIEW CALL_SLIP")
            ' The UNION merges two kinds of service rows. Those with a complaint (compID <> 0)
            ' take number, name, address, phone and remarks from Complain. Those with compID = 0
            ' take name, address and phone from the SerialNo installation fields, and fill the
            ' complaint columns with empty strings. Both halves must keep the same column count
            ' and order, and the outer select wraps the result ordered by assigned date, then
            ' employee name.
            TRN.UpdateStatement("CREATE VIEW CALL_SLIP AS SELECT * FROM (SELECT ServiceHistory.svhAssignedDate, Employee.empName, Complain.compNumber as CompNo, SerialNo.srnCardNo, Complain.compName as Name, Complain.compAddress as Address, Complain.compTelNo as Telephone, Complain.compComplainType, ServiceHistory.svhID,ServiceHistory.svhCompletedDate,Complain.compRemarks AS Remarks,ServiceHistory.svhPendingReason " & _
                                " FROM ((ServiceHistory LEFT JOIN Complain ON ServiceHistory.compID = Complain.compId) LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empID) " & _
                                " LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID " & _
                                " WHERE (((ServiceHistory.compID)<>0)) " & _
                                " UNION " & vbNewLine & _
                                " SELECT ServiceHistory.svhAssignedDate, " & _
                                " Employee.empName, '' as CompNo, " & _
                                " SerialNo.srnCardNo, SerialNo.srnInstallationName as Name, " & _
                                " SerialNo.srnInstallationAddress as Address, " & _
                                " SerialNo.srnInstallationTelephone as Telephone, " & _
                                " '' as compComplainType,ServiceHistory.svhID, ServiceHistory.svhCompletedDate,'' AS Remarks,ServiceHistory.svhPendingReason  " & _
                                " FROM (ServiceHistory LEFT JOIN SerialNo ON ServiceHistory.srnID = SerialNo.srnID) " & _
                                " LEFT JOIN Employee ON ServiceHistory.svhAssigned_empId = Employee.empID " & _
                                " WHERE (((ServiceHistory.compID)=0)) ORDER BY svhAssignedDate, empName) A")

            TRN.UpdateStatement("DROP VIEW [DB-InstallationReprt]")
            ' Starts from SerialNo and reaches the customer through the order header. The WHERE
            ' clause keeps only rows whose orhBillingType_lstID is 1, which drops serials with no
            ' order header.
            TRN.UpdateStatement("CREATE VIEW [DB-InstallationReprt] AS " & _
                                " SELECT OrderHeader.orhBillingName, " & _
                                " OrderHeader.orhBillingAddress, Customer.cusTelephone, SerialNo.srnParentInvoiceNo, SerialNo.srnParentInvoiceDate, Product.proName, SerialNo.srnSerialNumber, " & _
                                " SerialNo.srnInstalledDate, Department.depName, Department.depAddress, SerialNo.srnCardNo, SerialNo.srnID " & _
                                " FROM ((((SerialNo LEFT JOIN OrderDetail ON SerialNo.ordID = OrderDetail.ordID) LEFT JOIN OrderHeader ON OrderDetail.orhID = OrderHeader.orhID) " & _
                                " LEFT JOIN Department ON OrderHeader.depID = Department.depID) LEFT JOIN Customer ON OrderHeader.cusId = Customer.cusID) " & _
                                " LEFT JOIN Product ON SerialNo.proID = Product.proID WHERE (((OrderHeader.orhBillingType_lstID)=1))")

            TRN.UpdateStatement("DROP VIEW [LB-RB-InstallationReport]")
            ' Has the same shape as the previous view but goes through poDetail and poHeader. It
            ' does not filter on billing type; instead it returns pohBillingType_lstID so readers
            ' can filter on it themselves.
            TRN.UpdateStatement("CREATE VIEW [LB-RB-InstallationReport] AS " & _
                                " SELECT poHeader.pohBillingName, poHeader.pohBillingAddress, Customer.cusTelephone, SerialNo.srnParentInvoiceNo, " & _
                                " SerialNo.srnParentInvoiceDate, Product.proName, " & _
                                " SerialNo.srnSerialNumber, SerialNo.srnInstalledDate, Department.depName, Department.depAddress, SerialNo.srnCardNo, SerialNo.srnID, poHeader.pohBillingType_lstID " & _
                                " FROM ((((SerialNo LEFT JOIN Product ON SerialNo.proID = Product.proID) LEFT JOIN poDetail ON SerialNo.podID = poDetail.podID) " & _
                                " LEFT JOIN poHeader ON poDetail.pohID = poHeader.pohID) " & _
                                " LEFT JOIN Customer ON poHeader.cusID = Customer.cusID) " & _
                                " LEFT JOIN Department ON poHeader.depID = Department.depID")

            ' Widens empEMail to 255 characters in place. Existing values are kept.
            TRN.UpdateStatement("ALTER TABLE Employee ALTER COLUMN empEMail varchar(255)")




            ' The always-false condition returns no rows, only the table's column list, which is
            ' all the existence check needs.
            SQL_str = "SELECT * FROM BillHeader WHERE 1<>1"
            TRN.FillStatement(SQL_str, dt)
            IsAlter = True
            For Each dcol In dt.Columns
                ' The check compares Caption, which in ADO.NET defaults to the column name when no
                ' caption is set. When the column is found, the loop stops early and no ALTER is
                ' issued.
                If "bihCustNumber" = dcol.Caption Then
                    IsAlter = False
                    Exit For
                End If
            Next
            ' The column is added only when absent, so rerunning this step does not fail on an
            ' existing column. For example, if BillHeader already has bihCustNumber, IsAlter ends
            ' False and this ALTER is skipped.
            If IsAlter Then
                TRN.UpdateStatement("ALTER TABLE BillHeader Add Column bihCustNumber varchar(25)")
            End If

            ' A fresh DataTable is used so the column list reflects only BillHeaderNonStock and
            ' not the columns already loaded from BillHeader.
            dt = New DataTable
            SQL_str = "SELECT * FROM BillHeaderNonStock WHERE 1<>1"
            TRN.FillStatement(SQL_str, dt)
            IsAlter = True
            For Each dcol1 In dt.Columns
                If "nbihCustNumber" = dcol1.Caption Then
                    IsAlter = False
                    Exit For
                End If
            Next
            If IsAlter Then
                TRN.UpdateStatement("ALTER TABLE BillHeaderNonStock ADD COLUMN nbihCustNumber varchar(25)")
            End If

            dt = New DataTable
            SQL_str = "SELECT * FROM dcHeader WHERE 1<>1"
            TRN.FillStatement(SQL_str, dt)
            IsAlter = True
            For Each dcol2 In dt.Columns
                If "dchCustNumber" = dcol2.Caption Then
                    IsAlter = False
                    Exit For
                End If
            Next
            If IsAlter Then
                TRN.UpdateStatement("ALTER TABLE dcHeader ADD COLUMN dchCustNumber varchar(25)")
            End If

            dt = New DataTable
            SQL_str = "SELECT * FROM dcHeaderNonStock WHERE 1<>1"
            TRN.FillStatement(SQL_str, dt)
            IsAlter = True
            For Each dcol3 In dt.Columns
                If "ndchCustNumber" = dcol3.Caption Then
                    IsAlter = False
                    Exit For
                End If
            Next
            If IsAlter Then
                TRN.UpdateStatement("ALTER TABLE dcHeaderNonStock ADD COLUMN ndchCustNumber varchar(25)")
            End If

            ' Same check-then-add pattern for ServiceHistory. Here the column is svhTemp, 50
            ' characters wide.
            dt = New DataTable
            SQL_str = "SELECT * FROM ServiceHistory WHERE 1<>1"
            TRN.FillStatement(SQL_str, dt)
            IsAlter = True
            For Each dcol4 In dt.Columns
                If "svhTemp" = dcol4.Caption Then
                    IsAlter = False
                    Exit For
                End If
            Next
            If IsAlter Then
                TRN.UpdateStatement("ALTER TABLE ServiceHistory ADD COLUMN svhTemp varchar(50)")
            End If

            TRN.CommitTransaction()
        Catch ex As Exception
            ' Unlike the other steps, this one rethrows after rolling back, so wf_DataVersion's
            ' handler shows the message and returns False.
            TRN.RollbackTransaction()
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Adds licensing and registration tables, an IsActive flag across master tables, module and
    ''' rights rows, and a two-level settings store, all in one transaction. Its error is shown here
    ''' and is not rethrown.
    ''' </summary>
    Private Sub wp_dataVersion5()
        Dim TRN As New clsDataStore.Access.Transaction
        Dim dt As New DataTable

        Try
            TRN.BeginTransaction()
            ' licID is an auto-numbered key starting at 1 and rising by 1. The primary key is
            ' added by a separate ALTER right after, so creation and keying are two statements.
            TRN.UpdateStatement("CREATE TABLE [LicensedTo]( " & _
                                " [licID] int IDENTITY(1,1), [licName] varchar(255), [licContactPerson] varchar(255), [licAddress] varchar(255), [licTelephone] varchar(255), [licEmail] varchar(255), [licwebsite] varchar(255), [licMobile] varchar(255), [licRegistrationDate] datetime, [licNotes] varchar(255))")
            TRN.UpdateStatement("ALTER TABLE LicensedTo ADD PRIMARY KEY (licID)")
            TRN.UpdateStatement("CREATE TABLE [Registration]( " & _
                                " [regID] int IDENTITY(1,1), [regDate] DateTime, [regTypeID] int, [regtext]Varchar(255))")
            TRN.UpdateStatement("ALTER TABLE Registration ADD PRIMARY KEY (regID)")
            ' Each new bit column starts out NULL on existing rows. The UPDATEs further down set
            ' them to True, so existing records count as active.
            TRN.UpdateStatement("ALTER TABLE LoginUser ADD COLUMN usrIsActive bit")
            TRN.UpdateStatement("ALTER TABLE LoginUser ADD COLUMN usrSessionID Varchar(20)")
            TRN.UpdateStatement("ALTER TABLE Employee ADD COLUMN empIsActive bit")
            TRN.UpdateStatement("ALTER TABLE ParentCompany ADD COLUMN pcoIsActive bit")
            TRN.UpdateStatement("ALTER TABLE sysChild ADD COLUMN lstIsActive bit")
            TRN.UpdateStatement("ALTER TABLE Region ADD COLUMN regIsActive bit")
            TRN.UpdateStatement("ALTER TABLE Product ADD COLUMN proIsActive bit")
            TRN.UpdateStatement("ALTER TABLE ProductNonStock ADD COLUMN nproIsActive bit")
            TRN.UpdateStatement("ALTER TABLE Customer ADD COLUMN CusIsActive bit")

            TRN.UpdateStatement("ALTER TABLE Tax ADD COLUMN taxIsActive bit")
            ' Adds two module rows, relying on the table to assign their ModId.
            TRN.InsertStatement("Insert Into Modules (ModName)Values('Tools - Settings - Register To')")
            TRN.InsertStatement("Insert Into Modules (ModName)Values('Force Logout')")
            ' Grants profile 1 all six rights (add, modify, view, delete, print, cancel) on module
            ' 45. The proID is sent as the quoted string '1', and each flag is the literal that
            ' ClsValueParser.BooleanValue produces for True.
            TRN.InsertStatement("Insert Into ProfileRights (proID,ModID,prigCanAdd,prigCanModify,prigCanView,prigCanDelete,prigCanPrint,prigCanCancel)" & _
                                "Values('1'," & 45 & "," & _
                                ClsValueParser.BooleanValue(True) & "," & _
                                ClsValueParser.BooleanValue(True) & "," & _
                                ClsValueParser.BooleanValue(True) & "," & _
                                ClsValueParser.BooleanValue(True) & "," & _
                                ClsValueParser.BooleanValue(True) & "," & _
                                ClsValueParser.BooleanValue(True) & ")")
            TRN.InsertStatement("Insert Into ProfileRights (proID,ModID,prigCanAdd,prigCanModify,prigCanView,prigCanDelete,prigCanPrint,prigCanCancel)" & _
                                "Values('1'," & 46 & "," & _
                                 ClsValueParser.BooleanValue(True) & "," & _
                                 ClsValueParser.BooleanValue(True) & "," & _
                                 ClsValueParser.BooleanValue(True) & "," & _
                                 ClsValueParser.BooleanValue(True) & "," & _
                                 ClsValueParser.BooleanValue(True) & "," & _
                                 ClsValueParser.BooleanValue(True) & ")")

            ' The UPDATEs have no WHERE clause, so every existing row in each table is marked
            ' active, including the sysChild rows.
            TRN.UpdateStatement("Update LoginUser Set usrIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update Employee Set empIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update ParentCompany Set pcoIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update Region Set regIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update Product Set proIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update ProductNonStock Set nproIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update Customer Set CusIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update Tax Set taxIsActive = " & ClsValueParser.BooleanValue(True))
            TRN.UpdateStatement("Update sysChild Set lstIsActive = " & ClsValueParser.BooleanValue(True))
            ' Relabels module 41 and repeats the sysParent rename done in step 3 with the same
            ' value.
            TRN.UpdateStatement("Update Modules SET modName = 'Tools - Settings - Control Panel' WHERE modID = " & 41)
            TRN.UpdateStatement("Update sysParent SET pstName = 'Complaint Type' WHERE pstID = " & 20)

            ' sspID is an auto-numbered numeric key. The rows inserted below still give explicit
            ' IDs 1 to 5, and the child rows refer to those exact values.
            TRN.UpdateStatement("CREATE TABLE [SystemSettingsParent](" & _
                                "[sspID] numeric IDENTITY," & _
                                "[sspName]varchar(255))")
            TRN.UpdateStatement("ALTER TABLE SystemSettingsParent ADD PRIMARY KEY (sspID)")


            ' Each settings child row offers ten slots each of text, number (18,2), date and
            ' yes/no values, and links to its parent group through sspID.
            TRN.UpdateStatement("CREATE TABLE [SystemSettingsChild](" & _
                              "[sscID] numeric IDENTITY," & _
                              "[sspID] numeric ," & _
                              "[sscText1] varchar(255)," & _
                              "[sscText2] varchar(255)," & _
                              "[sscText3] varchar(255)," & _
                              "[sscText4] varchar(255)," & _
                              "[sscText5] varchar(255)," & _
                              "[sscText6] varchar(255)," & _
                              "[sscText7] varchar(255)," & _
                              "[sscText8] varchar(255)," & _
                              "[sscText9] varchar(255)," & _
                              "[sscText10] varchar(255)," & _
                              "[sscNumber1] numeric(18, 2)," & _
                              "[sscNumber2] numeric(18, 2)," & _
                              "[sscNumber3] numeric(18, 2)," & _
                              "[sscNumber4] numeric(18, 2)," & _
                              "[sscNumber5] numeric(18, 2)," & _
                              "[sscNumber6] numeric(18, 2)," & _
                              "[sscNumber7] numeric(18, 2)," & _
                              "[sscNumber8] numeric(18, 2)," & _
                              "[sscNumber9] numeric(18, 2)," & _
                              "[sscNumber10] numeric(18, 2)," & _
                              "[sscDate1] datetime," & _
                              "[sscDate2] datetime," & _
                              "[sscDate3] datetime," & _
                              "[sscDate4] datetime," & _
                              "[sscDate5] datetime," & _
                              "[sscDate6] datetime," & _
                              "[sscDate7] datetime," & _
                              "[sscDate8] datetime," & _
                              "[sscDate9] datetime," & _
                              "[sscDate10] datetime," & _
                              "[sscYesNo1] bit," & _
                              "[sscYesNo2] bit," & _
                              "[sscYesNo3] bit," & _
                              "[sscYesNo4] bit," & _
                              "[sscYesNo5] bit," & _
                              "[sscYesNo6] bit," & _
                              "[sscYesNo7] bit," & _
                              "[sscYesNo8] bit," & _
                              "[sscYesNo9] bit," & _
                              "[sscYesNo10] bit)")
            TRN.UpdateStatement("ALTER TABLE SystemSettingsChild ADD PRIMARY KEY (sscID)")
            ' Five fixed parent groups are created, with IDs 1 to 5 that the child inserts below
            ' rely on.
            TRN.UpdateStatement("INSERT INTO SystemSettingsParent(sspID,sspName) VALUES(1,'DMS')")
            TRN.UpdateStatement("INSERT INTO SystemSettingsParent(sspID,sspName) VALUES(2,'Attachment')")
            TRN.UpdateStatement("INSERT INTO SystemSettingsParent(sspID,sspName) VALUES(3,'Attachment(S)')")
            TRN.UpdateStatement("INSERT INTO SystemSettingsParent(sspID,sspName) VALUES(4,'Link')")
            TRN.UpdateStatement("INSERT INTO SystemSettingsParent(sspID,sspName) VALUES(5,'Backup')")
            ' Only child 1, which belongs to parent 1, gets initial flags: sscYesNo1 = 1, and
            ' sscYesNo2 and sscYesNo3 = 0. Children 2 to 5 carry only their parent link, leaving
            ' every value slot NULL.
            TRN.UpdateStatement("INSERT INTO SystemSettingsChild(sscID,sspID,sscYesNo1,sscYesNo2,sscYesNo3) VALUES(1,1,1,0,0)")
            TRN.UpdateStatement("INSERT INTO SystemSettingsChild(sscID,sspID) VALUES(2,2)")
            TRN.UpdateStatement("INSERT INTO SystemSettingsChild(sscID,sspID) VALUES(3,3)")
            TRN.UpdateStatement("INSERT INTO SystemSettingsChild(sscID,sspID) VALUES(4,4)")
            TRN.UpdateStatement("INSERT INTO SystemSettingsChild(sscID,sspID) VALUES(5,5)")

            TRN.UpdateStatement("Update sysChild SET lstIsActive = " & ClsValueParser.BooleanValue(True) & " WHERE pstID = " & ObjectForm.esysParent.CustomerPriority)
            TRN.UpdateStatement("Update sysChild SET lstIsActive = " & ClsValueParser.BooleanValue(True) & " WHERE pstID = " & ObjectForm.esysParent.WarrantyType)
            TRN.UpdateStatement("Update sysChild SET lstIsActive = " & ClsValueParser.BooleanValue(True) & " WHERE pstID =" & ObjectForm.esysParent.PaymentMode)
            TRN.UpdateStatement("Update sysChild SET lstIsActive = " & ClsValueParser.BooleanValue(True) & " WHERE pstID =" & ObjectForm.esysParent.CustomerType)
            ' Changes srnTon to text up to 50 characters. The AMC_Letter view built in step 4
            ' reads this column.
            TRN.UpdateStatement("ALTER TABLE SerialNo ALTER COLUMN srnTon varchar(50)")
            TRN.CommitTransaction()
        Catch ex As Exception
            TRN.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    ''' <summary>
    ''' Moves login data from LoginUser into Employee, makes empID auto-numbered, and adds one
    ''' administrator employee. Its error is shown here and is not rethrown.
    ''' </summary>
    Private Sub wp_dataVersion6()
        Dim TRN As New clsDataStore.Access.Transaction
        Dim dt As New DataTable

        Dim SQL_str As String
        Dim MaxempID As Long

        Try
            ' The highest existing empID is read before the transaction starts, so this query runs
            ' outside it.
            SQL_str = "SELECT MAX(empID) AS MaxempID FROM Employee "
            ' IIf evaluates both branches, so GetSingleValue runs twice. When Employee is empty,
            ' MAX returns NULL, which maps to 0; for example, with IDs up to 7 the value is 7, and
            ' with no rows it is 0.
            MaxempID = CLng(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(SQL_str)), 0, clsDataStore.Access.GetSingleValue(SQL_str)))
            TRN.BeginTransaction()
            ' LoginUser is dropped before its fields are added to Employee. Any data still in it
            ' is not copied by this step.
            TRN.DeleteStatement(" DROP Table LoginUser ")
            TRN.UpdateStatement("ALTER TABLE Employee ADD COLUMN empLogin Varchar(15)")
            TRN.UpdateStatement("ALTER TABLE Employee ADD COLUMN empPassword Varchar(15)")
            TRN.UpdateStatement("ALTER TABLE Employee ADD COLUMN proID numeric(18, 0)")
            TRN.UpdateStatement("ALTER TABLE Employee ADD COLUMN usrSessionID Varchar(20)")
            TRN.UpdateStatement("ALTER TABLE Employee ADD COLUMN shwInservice bit")
            ' empID becomes an identity column. The insert below still sets empID explicitly,
            ' using the value computed before the transaction.
            TRN.UpdateStatement("ALTER TABLE Employee ALTER COLUMN empID numeric IDENTITY")


            ' The next ID follows the current maximum. For example, 7 gives 8, and an empty table
            ' gives 1.
            MaxempID = MaxempID + 1
            ' Adds one employee named Admin with a fixed designation ID, profile 1, active and in
            ' service, and with literal login and password values. It uses the empIsActive column
            ' that step 5 adds.
            TRN.UpdateStatement("INSERT INTO Employee(empID,dsgId,empIsActive,empName,empLogin,empPassword,proID,shwInservice) VALUES(" & MaxempID & ",193, " & ClsValueParser.BooleanValue(True) & ",'Admin','galbetia','demo',1," & ClsValueParser.BooleanValue(True) & ")")
            ' Marks every employee, including the new one, as in service, because the new
            ' shwInservice column starts out NULL on existing rows.
            TRN.UpdateStatement("Update Employee Set shwInservice = " & ClsValueParser.BooleanValue(True))
            ' Turns off all six rights for module 44 on every profile.
            TRN.UpdateStatement("UPDATE ProfileRights SET prigCanAdd = " & ClsValueParser.BooleanValue(False) & ",prigCanModify = " & ClsValueParser.BooleanValue(False) & ",prigCanView = " & ClsValueParser.BooleanValue(False) & ",prigCanDelete = " & ClsValueParser.BooleanValue(False) & ",prigCanPrint = " & ClsValueParser.BooleanValue(False) & ", prigCanCancel = " & ClsValueParser.BooleanValue(False) & " WHERE modid = 44")

            TRN.CommitTransaction()
        Catch ex As Exception
            ' The rollback undoes whatever part of the drop, alters and inserts ran inside the
            ' transaction. The MAX read happened outside it and needs no undoing.
            TRN.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Module
End Namespace

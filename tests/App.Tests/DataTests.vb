''' <summary>
''' The program's data calls (clsDataStore, modConnection.wf_GetValue) on the SQLite file made
''' from AirCare.sql, through the Jet stand-in.
''' </summary>
Public Class DataTests

    <Fact>
    Public Sub AnInsertReturnsItsIdentityAndBooleansAndDatesReadBack()
        FreshDatabase()
        ' This row builds its boolean through ClsValueParser.BooleanValue and its date as a
        ' 'yyyy/MM/dd' literal. The next insert passes its values as ? parameters, including a
        ' name with an apostrophe that would break a built literal.
        Dim ll_First As Long = clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive, empDob) VALUES ('Ravi', " & ClsValueParser.BooleanValue(True) & ", '2001/02/03')")
        Dim ll_Second As Long = clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive, empDoj) VALUES (?, ?, ?)", "Mala D'Souza", False, #3/4/2002#)
        ' Two inserts in a row into the same table must return consecutive identities, for example
        ' 5 and then 6.
        Assert.Equal(ll_First + 1, ll_Second)
        ' The parameter #3/4/2002# is March 4. It must be stored so it compares equal to the text
        ' '2002/03/04', and False must match the keyword False.
        Assert.Equal(ll_Second, CLng(Scalar("SELECT empID FROM Employee WHERE empDoj = '2002/03/04' AND empIsActive = False")))
        Assert.Equal("Mala D'Souza", clsDataStore.Access.FillStatement("SELECT empName FROM Employee WHERE empDoj BETWEEN ? AND ?", #3/4/2002#, #3/4/2002#).Rows(0)(0))
        ' TOP 1, string joining with + and the typed read-back of booleans and dates are all
        ' checked through one row.
        Dim lo_Row As DataRow = clsDataStore.Access.FillStatement("SELECT TOP 1 empIsActive, empDob, empName + ' ' + 'K' AS FullName FROM Employee WHERE empID = " & ll_First).Rows(0)
        Assert.Equal(True, lo_Row("empIsActive"))
        Assert.Equal(#2/3/2001#, lo_Row("empDob"))
        Assert.Equal("Ravi K", lo_Row("FullName"))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM Employee WHERE empDob < '2001/02/04' AND empIsActive = True AND empName = 'Ravi'")))
    End Sub

    <Fact>
    Public Sub ARolledBackTransactionLeavesNothing()
        FreshDatabase()
        Dim lo_Tran As New clsDataStore.Access.Transaction
        lo_Tran.BeginTransaction()
        lo_Tran.InsertStatement("INSERT INTO Tax (taxName, taxPercentage) VALUES ('VAT', 12.5)")
        ' Inside the transaction, its own GetSingleValue sees the insert. After the rollback, a
        ' Scalar run outside it counts none.
        Assert.Equal(1L, CLng(lo_Tran.GetSingleValue("SELECT COUNT(*) FROM Tax WHERE taxName = 'VAT'")))
        lo_Tran.RollbackTransaction()
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM Tax WHERE taxName = 'VAT'")))
    End Sub

    <Fact>
    Public Sub GetValueSumsAndAMalformedStatementRaisesItsError()
        FreshDatabase()
        clsDataStore.Access.InsertStatement("INSERT INTO Tax (taxName, taxPercentage) VALUES ('A', 2.5)")
        clsDataStore.Access.InsertStatement("INSERT INTO Tax (taxName, taxPercentage) VALUES ('B', 4)")
        ' 2.5 + 4 = 6.5, read back as a Double.
        Assert.Equal(6.5, wf_GetValue("SELECT SUM(taxPercentage) FROM Tax"))
        Assert.ThrowsAny(Of Exception)(Sub() clsDataStore.Access.FillStatement("SELECT FROM Tax WHERE"))
    End Sub
End Class

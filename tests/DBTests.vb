''' <summary>DB's helpers through SqlClient against the SQL Server stand-in, on a fresh database.</summary>
<Collection("Database")>
Public Class DBTests

    <Fact>
    Public Sub HelpersWriteAndReadRows()
        DB.ExecDB("CREATE TABLE DbTestItem (ItemId INT IDENTITY(1,1) PRIMARY KEY, Name NVARCHAR(50) NULL, Amount DECIMAL(18,2) NULL)")
        Assert.True(DB.ExecDB("INSERT INTO DbTestItem (Name, Amount) VALUES (N'Ward 1', '12.50')"))
        Assert.True(DB.ExecDB("INSERT INTO DbTestItem (Name, Amount) VALUES ('Ward 2', NULL)"))
        Assert.False(DB.ExecDB("UPDATE DbTestItem SET Amount = 1 WHERE Name = 'Ward 3'"))

        Assert.Equal("2", DB.ReturnScaler("SELECT MAX(ItemId) FROM DbTestItem"))
        Assert.Null(DB.ReturnScaler("SELECT Amount FROM DbTestItem WHERE ItemId = 2"))

        Dim table As DataTable = DB.ReturnDataTable("SELECT * FROM DbTestItem ORDER BY ItemId")
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal(GetType(Integer), table.Columns("ItemId").DataType)
        Assert.Equal(GetType(Decimal), table.Columns("Amount").DataType)
        Assert.Equal(12.5D, CDec(table.Rows(0)("Amount")))

        ' Text compares without regard to case, as with SQL Server's default collation.
        Assert.True(DB.RecordExists("SELECT * FROM DbTestItem WHERE Name = 'WARD 1'"))
        Assert.False(DB.RecordExists("SELECT * FROM DbTestItem WHERE Name = 'Ward 3'"))
        Assert.Equal(1, DB.ReturnDataView("SELECT Name FROM DbTestItem WHERE Amount IS NULL").Count)
        Using reader = DB.ReturnReader("SELECT Name FROM DbTestItem ORDER BY ItemId DESC")
            Assert.True(reader.Read())
            Assert.Equal("Ward 2", reader("Name"))
        End Using
    End Sub

    <Fact>
    Public Sub FailingStatementReachesTheCallerWithTheServersMessage()
        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() DB.ExecDB("INSERT INTO NoSuchTable (Name) VALUES ('x')"))
        Assert.Contains("NoSuchTable", ex.Message)
    End Sub

    <Fact>
    Public Sub DatesWrittenAsTheFormsWriteThemAreComparedAsDates()
        DB.ExecDB("CREATE TABLE DbTestPayment (PaymentId INT IDENTITY(1,1) PRIMARY KEY, PaidDate DATETIME NULL)")
        DB.ExecDB("INSERT INTO DbTestPayment (PaidDate) VALUES ('" & New Date(2026, 4, 25).ToString("MM-dd-yyyy") & "')")
        DB.ExecDB("INSERT INTO DbTestPayment (PaidDate) VALUES ('03-31-2026')")
        DB.ExecDB("INSERT INTO DbTestPayment (PaidDate) VALUES ('4/2/2026 3:04:05 PM')")

        Dim table As DataTable = DB.ReturnDataTable("SELECT PaidDate FROM DbTestPayment WHERE PaidDate >= '2026-04-01' ORDER BY PaidDate")
        Assert.Equal({New Date(2026, 4, 2, 15, 4, 5), New Date(2026, 4, 25)}, table.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("PaidDate"))))
    End Sub

End Class

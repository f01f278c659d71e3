Imports System.IO
Imports Xunit

Public Class DisplayOrdersTests

    <Fact()>
    Public Sub LstCustomers_OffersEverySeededCustomer()
        Dim page = GetPage("DisplayOrders.aspx")
        ' Climbs two directories from the test's base directory to the CSV seed in src/App_Data.
        Dim seed = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "Customers.csv")
        ' Skip(1) drops the header row, so only customer rows are checked.
        For Each line In File.ReadAllLines(seed).Skip(1)
            Dim fields = line.Split(","c)
            ' Field 0 must appear as the option's value and field 1 as its text.
            Assert.Contains("<option value=""" & fields(0) & """>" & fields(1) & "</option>", page)
        Next
    End Sub

End Class

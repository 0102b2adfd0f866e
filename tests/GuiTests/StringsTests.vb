Imports System.Windows.Forms
Imports System.Xml.Linq
Imports 덒

''' <summary>Rules that rest on the values of the string table (a.o and its other names).</summary>
Public Class StringsTests
    Public Sub New()
        FreshData()
    End Sub

    <Theory>
    <InlineData("600 100-200", "48600100200", True)>
    <InlineData("+48 600 100 200", "48600100200", True)>
    <InlineData("0600100200", "48600100200", True)>
    <InlineData("22 123 45 67", "48221234567", False)>
    Public Sub PhoneNumberIsNormalizedAndClassified(typed As String, normalized As String, mobile As Boolean)
        Dim number As String = SmsHelper.NormalizePhoneNumber(typed)
        Assert.Equal(normalized, number)
        Assert.Equal(mobile, SmsHelper.IsMobileNumber(number))
    End Sub

    <Fact>
    Public Sub ExcelExportIsAWellFormedWorkbook()
        Using grid As New DataGridView With {.AllowUserToAddRows = False}
            grid.Columns.Add("a", "Numer")
            grid.Columns.Add("b", "Klient")
            grid.Rows.Add("FV/1", "Nowak")
            grid.Rows.Add("FV/2", "Kowalski")
            Dim file = 덛.뎮뎜.뎮독 & "arkusz.xml"
            덛.덒(grid, file, -1)
            Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim rows = XDocument.Load(file).Descendants(ss + "Row").ToList()
            Assert.Equal(3, rows.Count)
            Assert.Equal({"FV/2", "Kowalski"}, rows(2).Descendants(ss + "Data").Select(Function(d) d.Value).ToArray())
        End Using
    End Sub
End Class

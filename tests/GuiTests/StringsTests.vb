Imports JalmeLia_Config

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
End Class

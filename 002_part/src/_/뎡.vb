Namespace 덒
''' <summary>
''' The GSM modem as the modem settings window (k) uses it: Tracker.Comunicator with the four
''' values k shows that Comunicator's diagnosis does not read (IMEI, own number,
''' SMS centre, serial number).
''' </summary>
Public Class 뎡
    Inherits Tracker.Comunicator

    Public 뎍뎓 As String
    Public 뎍뎎 As String
    Public 뎍독 As String
    Public 뎍덑 As String

    Public Sub New(port As String, pin As String, smsc As String, timeout As Integer)
        MyBase.New(port, pin, smsc, timeout)
    End Sub

    Public Function 덡() As Boolean
        If Not Diganostyka() Then Return False
        Try
            GSMPort.Open()
            뎍뎓 = Czytaj(Tracker.CIMEI, 1, -1)
            뎍뎎 = Czytaj(Tracker.CNumerWłasny, 1, 1)
            뎍독 = Czytaj(Tracker.CCentrumSMS, 1, 0)
            뎍덑 = Czytaj(Tracker.CNumerSeryjny, 1, -1)
        Catch ex As Exception
            덛.뎮(ex.Message)
        End Try
        Zamknij()
        Return True
    End Function
End Class
End Namespace

Namespace JalmeLia_Config
''' <summary>
''' The GSM modem as the modem settings window (KonfiguracjaModemu) uses it: Tracker.Comunicator with the four
''' values KonfiguracjaModemu shows that Comunicator's diagnosis does not read (IMEI, own number,
''' SMS centre, serial number).
''' </summary>
Public Class ModemGSM
    Inherits Tracker.Comunicator

    Public NumerIMEI As String
    Public NumerWłasny As String
    Public CentrumSMS As String
    Public NumerSeryjny As String

    Public Sub New(port As String, pin As String, smsc As String, timeout As Integer)
        MyBase.New(port, pin, smsc, timeout)
    End Sub

    Public Function Rozpoznaj() As Boolean
        If Not Diganostyka() Then Return False
        Try
            GSMPort.Open()
            NumerIMEI = Czytaj(Tracker.CIMEI, 1, -1)
            NumerWłasny = Czytaj(Tracker.CNumerWłasny, 1, 1)
            CentrumSMS = Czytaj(Tracker.CCentrumSMS, 1, 0)
            NumerSeryjny = Czytaj(Tracker.CNumerSeryjny, 1, -1)
        Catch ex As Exception
            Tools.Log(ex.Message)
        End Try
        Zamknij()
        Return True
    End Function
End Class
End Namespace

' Subclasses the MailKit SMTP client so that every recipient is sent with delivery status
' notifications requested for failure, delay and success.
Imports MailKit.Net.Smtp

Namespace Classes
Public Class SmtpClientClass
    Inherits SmtpClient
    Protected Overrides Function GetDeliveryStatusNotifications(ByVal message As MimeKit.MimeMessage, ByVal mailbox As MimeKit.MailboxAddress) As MailKit.DeliveryStatusNotification?
        Return MailKit.DeliveryStatusNotification.Failure Or MailKit.DeliveryStatusNotification.Delay Or MailKit.DeliveryStatusNotification.Success
    End Function
End Class
End Namespace

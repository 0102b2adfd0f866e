Namespace JalmeLia_Config
Public Class SmsHelper

    Private Shared LandlineAreaCodes As Integer() = {12, 13, 14, 15, 16, 17, 18, 22, 23, 24, 25, 29, 32, 33, 34, 41, 42, 43, 44, 46, 48, 52, 54, 55, 56, 58, 59, 61, 62, 63, 65, 67, 68, 71, 74, 75, 76, 77, 81, 82, 83, 84, 85, 86, 87, 89, 91, 94, 95}

    Shared Function NormalizePhoneNumber(phoneNumber As String)
        phoneNumber = phoneNumber.Replace(My.Resources.덨, My.Resources.뎋)
        phoneNumber = phoneNumber.Replace(My.Resources.덦, My.Resources.뎋)
        phoneNumber = phoneNumber.Replace(My.Resources.돃, My.Resources.뎋)
        If phoneNumber.Length = 10 And Mid(phoneNumber, 1, 1) = My.Resources.돊 Then phoneNumber = phoneNumber.Substring(1)
        If phoneNumber.Length = 9 Then phoneNumber = My.Resources.돈 + phoneNumber
        Return phoneNumber
    End Function

    Shared Function IsMobileNumber(phoneNumber As String)
        If phoneNumber.Length <> 11 And phoneNumber.Length <> 9 Then
            Return False
        ElseIf phoneNumber.Length = 11 And Mid(phoneNumber, 1, 2) <> My.Resources.돈 Then
            Return False
        ElseIf phoneNumber.Length = 11 And LandlineAreaCodes.Contains(CInt(Mid(phoneNumber, 3, 2))) Then
            Return False
        ElseIf phoneNumber.Length = 9 And LandlineAreaCodes.Contains(CInt(Mid(phoneNumber, 1, 2))) Then
            Return False
        Else
            Return True
        End If
    End Function

    Shared Function GetSenderNames(user As String, password As String, baseUrl As String)
        Dim senders As New List(Of String)
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(baseUrl & My.Resources.돌 & user & My.Resources.뎮 & password & My.Resources.뎙)
            request.UserAgent = My.Resources.뎮덙
            Dim stream As IO.Stream = request.GetResponse().GetResponseStream()
            Dim response As String = New IO.StreamReader(stream).ReadToEnd()
            stream.Close()
            If response IsNot Nothing Then
                Dim parts As String() = response.Split(":")
                If parts(0) = My.Resources.덙 Then
                    For index As Integer = 1 To parts.Count - 1
                        Dim fields As String() = parts(index).Split(",")
                        If fields(1) = My.Resources.뎯 And fields(0) <> My.Resources.뎭 Then
                            senders.Add(fields(0))
                        End If
                    Next
                End If
                If parts(0) = My.Resources.뎍 Then
                    If parts(1) = My.Resources.덞 Or parts(1) = My.Resources.뎻 Then
                        MsgBox(My.Resources.뎺, MsgBoxStyle.Exclamation)
                    ElseIf parts(1) = My.Resources.뎹 Then
                        MsgBox(My.Resources.돎, MsgBoxStyle.Exclamation)
                    Else
                        MsgBox(My.Resources.덠 + parts(1), MsgBoxStyle.Exclamation)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(My.Resources.뎘, MsgBoxStyle.Exclamation)
            MsgBox(ex.Message)
        End Try
        Return senders
    End Function

    Shared Function SendSms(phoneNumber As String, message As String)
        Dim result As String() = {My.Resources.뎍, My.Resources.뎋}
        Try
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(Api.Settings(My.Resources.덳) & My.Resources.덜 & Api.Settings(My.Resources.덺) & My.Resources.뎮 & Api.Settings(My.Resources.뎫) & My.Resources.뎿 & Api.Settings(My.Resources.뎔) & My.Resources.뎑 & phoneNumber & My.Resources.뎩 & message & My.Resources.뎾)
            request.UserAgent = My.Resources.뎮덙
            Dim stream As IO.Stream = request.GetResponse().GetResponseStream()
            Dim response As String = New IO.StreamReader(stream).ReadToEnd()
            stream.Close()

            If response IsNot Nothing Then
                result = response.Split(":")
                If result(0) = My.Resources.덙 Then
                    Api.Log(My.Resources.뎢 & phoneNumber & My.Resources.뎐 & result(1) & My.Resources.뎥 & result(2) & My.Resources.덡)
                ElseIf result(0) = My.Resources.뎍 Then
                    Api.Log(My.Resources.덑 & phoneNumber & My.Resources.덡뎍 & result(1) & My.Resources.덡뎮 & GetErrorDescription(Integer.Parse(result(1))))
                End If
            End If
        Catch ex As Exception
            Api.Log(My.Resources.덡덷 & ex.Message)
            MsgBox(My.Resources.뎘, MsgBoxStyle.Exclamation)
        End Try
        Return result
    End Function

    Shared Function GetErrorDescription(errorCode As Integer)
        Select Case errorCode
            Case 13
                Return My.Resources.뎰
            Case 52
                Return My.Resources.뎴
            Case 101
                Return My.Resources.임시_CYSATRA_백업여유저장공간
            Case 103
                Return My.Resources.네트워크경로이동실패
            Case 102
                Return My.Resources.데이터베이스백업실패
            Case 105
                Return My.Resources.백업폴더지정실패
            Case 200
                Return My.Resources.압축작업오류
            Case 110
                Return My.Resources.백업실패
            Case 202
                Return My.Resources.암호화해제
            Case 203
                Return My.Resources.압축오류
            Case 400
                Return My.Resources.처음실행
            Case 401
                Return My.Resources.자동로그인
            Case 402
                Return My.Resources.설정파일만들기실패
            Case 403
                Return My.Resources.로그인실패
            Case 404
                Return My.Resources.아이디비밀번호없음
            Case 405
                Return My.Resources.만료
            Case 409
                Return My.Resources.소속정보
            Case 410
                Return My.Resources.메일계정수정
            Case 500
                Return My.Resources.대체소속데이터없음
            Case 999
                Return My.Resources.활동로그
            Case 1001
                Return My.Resources.클라이언트_로그인창
            Case Else
                Return My.Resources.비정상종료 + errorCode.ToString + My.Resources.끝
        End Select
    End Function
End Class
End Namespace

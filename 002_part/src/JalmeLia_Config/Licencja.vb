Imports Microsoft.win32
Imports System.Net
Imports System.Net.Security
Imports System.Web
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Management
Namespace JalmeLia_Config
Public Class 뎸

    Public Const 던 = 1
    Public Const 뎞 = 2
    Public Const 뎬 = 0
    Public Const 돌 = -1

    Public Const 뎙 = 1
    Public Const 뎯 = 2
    Public Const 뎭 = 3
    Public Const 덞 = 0

    Public 뎻 As String
    Public 뎺 As String
    Public 뎹 As String
    Public 돎 As String
    Public 덠 As String
    Public 뎘 As String
    Public 덜 As String
    Public 뎿 As String
    Public 뎑 As String
    Public 뎩 As String
    Public 뎾 As String
    Public 뎐 As String
    Public 뎥 As Integer

    Public 뎍덒 As Integer
    Public 뎍뎍 As Date
    Public 뎍뎮 As Integer
    Public 뎍덷 As String
    Public 뎍덡 As String
    Public 뎍덻 As String
    Public 뎍돉 As Boolean
    Public 뎍덨 As Integer


    Public 뎍덦 As String
    Public 뎍돃 As Date
    Public 뎍돊 As String
    Public 뎍돈 As String
    Private Function ResetState() As Object

        Me.뎍뎮 = 0
        Me.뎍덨 = -1
        Me.뎍덦 = a.o.뎋()
        Me.뎍돃 = Nothing
        Me.뎍돊 = a.o.뎋()
        Return True
    End Function

    Public Sub New()

        Me.뎻 = a.o.뎋()
        Me.뎺 = a.o.뎋()
        Me.뎹 = a.o.뎋()

        Me.덠 = a.o.뎋()
        Me.뎘 = a.o.뎋()
        Me.덜 = a.o.뎋()
        Me.뎿 = a.o.뎋()
        Me.뎑 = a.o.뎍덹()
        Me.뎩 = Tools.GetVersion()
        Me.뎾 = a.o.뎋()
        Me.뎐 = a.o.뎋()

        Me.뎍뎮 = 0
        Me.뎍덨 = -1
        Me.뎍덦 = a.o.뎋()

        Me.뎍돊 = a.o.뎋()
        Me.뎍돈 = a.o.뎋()
        Me.덷()

    End Sub


    Public Function 뎍() As Object
        Dim message As String = a.o.뎋()

        Select Case Me.뎍뎮
            Case 던
                message = a.o.뎍뎊()
            Case 뎞
                message = a.o.뎍덵()
            Case 뎬
                message = a.o.뎍돇()
            Case 뎭
                message = a.o.뎍뎂()
            Case Else
                message = a.o.뎍덮()
        End Select

        Return message
    End Function


    Public Function 뎮() As Object
        On Error Resume Next
        Dim myList As New Dictionary(Of String, String)
        Dim myDataSet As DataSet
        Dim myDoc As XmlDocument
        Dim myAdmin As New 뎸

        myList.Clear()

        If System.IO.File.Exists(Tools.Paths.DataFolder & a.o.뎍뎲()) Then
            Tools.Log(a.o.뎍뎗())
            myList.Add(a.o.뎍덬(), a.o.뎋())
            myList.Add(a.o.뎍뎧(), a.o.뎋())
            myList.Add(a.o.뎍덓(), a.o.뎋())
            myList.Add(a.o.뎍뎵(), a.o.뎋())

            ' Read the config file into an XML document.
            myDoc = New XmlDocument()
            myDataSet = New DataSet()
            myDoc.Load(Tools.Paths.DataFolder & a.o.뎍뎲())
            myDataSet.ReadXml(New XmlTextReader(New StringReader(myDoc.DocumentElement.OuterXml)))

            myList(a.o.뎍덬()) = myDataSet.Tables(0).Rows(0)(a.o.뎍덬()).ToString()
            myList(a.o.뎍뎧()) = myDataSet.Tables(0).Rows(0)(a.o.뎍뎧()).ToString()
            myList(a.o.뎍덓()) = myDataSet.Tables(0).Rows(0)(a.o.뎍덓()).ToString()
            myList(a.o.뎍뎵()) = myDataSet.Tables(0).Rows(0)(a.o.뎍뎵()).ToString()

            myAdmin.뎻 = myList(a.o.뎍덓())
            If myAdmin.덨() = True Then
                myAdmin.덡()
                System.IO.File.Delete(Tools.Paths.DataFolder & a.o.뎍뎲())
                Tools.Log(a.o.뎍데())
            Else
                MsgBox(a.o.뎍뎃() & myAdmin.뎍돊, MsgBoxStyle.Exclamation)

                Tools.Log(a.o.뎍뎃() & myAdmin.뎍돊)

            End If

        End If
    End Function

    Public Function 덷() As Object
        On Error Resume Next
        Me.뎹 = Environment.MachineName
        Me.돎 = GetRegistryProductId()
        Me.덠 = GetRegistryHardwareId()

        Me.뎘 = QueryWmi(a.o.뎍뎇(), a.o.뎍도())
        Me.뎿 = QueryWmi(a.o.뎍덚(), a.o.뎍도())
        Me.덜 = QueryWmi(a.o.뎍뎴(), a.o.뎍뎌())
        Return True
    End Function

    Public Function 덡() As Object
        Dim myList As New List(Of String)
        Dim writer As New StringWriter()
        Dim serializer As XmlSerializer = New XmlSerializer(myList.GetType)
        myList.Add(Me.뎻)
        myList.Add(Me.뎺)
        myList.Add(Me.뎑)
        myList.Add(Me.뎾)
        myList.Add(Me.뎐)
        myList.Add(Me.뎍덨)
        myList.Add(Me.뎍돃)
        myList.Add(Me.뎍덦)
        myList.Add(Me.뎹)
        myList.Add(Me.돎)
        myList.Add(Me.덠)
        myList.Add(Me.뎘)

        myList.Add(Me.덜)
        myList.Add(Me.뎿)

        serializer.Serialize(writer, myList)
        Me.뎍돈 = Me.EncryptText(writer.ToString, a.o.뎍덳())
        System.IO.File.WriteAllText(Tools.Paths.DataFolder & a.o.뎍뎔(), Me.뎍돈)
        Return True

    End Function

    Public Function 덻() As Object
        Dim settings As XmlReaderSettings = New XmlReaderSettings
        Dim xmlText As String

        Try
            Me.뎍돈 = System.IO.File.ReadAllText(Tools.Paths.DataFolder & a.o.뎍뎔())
            If Me.뎍돈.Length > 0 Then
                xmlText = Me.DecryptText(Me.뎍돈, a.o.뎍덳())

                settings.CheckCharacters = False
                Dim deserializer As New XmlSerializer(GetType(List(Of String)))
                Dim retrievedList As List(Of String) = CType(deserializer.Deserialize(XmlReader.Create(New StringReader(xmlText), settings)), List(Of String))

                Me.뎻 = CType(retrievedList(0), String)
                Me.뎺 = retrievedList(1)
                Me.뎾 = CType(retrievedList(3), String)
                Me.뎐 = CType(retrievedList(4), String)
                Me.뎍덦 = retrievedList(7)

                Dim matchCount As Integer = 0
                If retrievedList(8) = Me.뎹 Then matchCount += 1
                If retrievedList(9) = Me.돎 Then matchCount += 1
                If retrievedList(10) = Me.덠 Then matchCount += 1
                If retrievedList(11) = Me.뎘 Then matchCount += 1
                If retrievedList(12) = Me.덜 Then matchCount += 1
                If retrievedList(13) = Me.뎿 Then matchCount += 1
                If matchCount < 3 Then
                    Me.뎍뎮 = 2
                    Return True
                End If

                If retrievedList(0).Trim.Length > 0 AndAlso retrievedList(1).Length > 0 Then
                    Me.뎍뎮 = 1
                Else
                    Me.뎍뎮 = 0
                End If
                If retrievedList(0).Trim.Length = 0 And CType(retrievedList(5), Double) > -1 Then
                    Me.뎍뎮 = 3
                    Me.뎍덨 = 1

                    If Date.Parse(retrievedList(6)) < Date.Now Then
                        Me.뎍뎮 = 2
                        Me.뎍덨 = 2
                    End If

                End If
                If matchCount < 6 Then
                    Me.덡()
                End If

            Else
                Me.뎍뎮 = 0
            End If

        Catch

        End Try
        Return True
    End Function
    Public Function 돉() As Object
        Me.덻()
        If Me.뎍뎮 = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function 덨() As object
        Dim myList As Specialized.NameValueCollection
        myList = System.Web.HttpUtility.ParseQueryString(String.Empty)
        myList.Add(a.o.뎍덺(), Me.뎑)
        myList.Add(a.o.뎍덓(), Me.뎻)
        myList.Add(a.o.뎍뎫(), Me.뎹)
        myList.Add(a.o.뎍덯(), Me.돎)
        myList.Add(a.o.뎍덽(), Me.덠)
        myList.Add(a.o.뎍덭(), Me.뎘)
        myList.Add(a.o.뎍돏(), Me.덜)
        myList.Add(a.o.뎍던(), Me.뎿)

        Dim query As String = myList.ToString
        Dim strTemp As String = Me.PostRequest(a.o.뎍뎞(), query)
        If strTemp IsNot Nothing Then
            Dim xCheck As String() = strTemp.Split(Chr(10))(0).Split(CChar(":"))

            If xCheck(1) = a.o.덙() Then
                Me.돃()
                Me.뎺 = xCheck(2)
                Me.뎍뎮 = 1
                Return True
            Else
                Me.뎍돊 = xCheck(2)
            End If

        End If
        Return False

    End Function

    Public Function 덦() As Object
        Dim myList As Specialized.NameValueCollection
        myList = System.Web.HttpUtility.ParseQueryString(String.Empty)
        myList.Add(a.o.뎍덺(), Me.뎑)
        myList.Add(a.o.뎍덓(), Me.뎻)
        myList.Add(a.o.뎍뎫(), Me.뎹)
        myList.Add(a.o.뎍뎬(), Me.뎺)
        myList.Add(a.o.뎍덯(), Me.돎)
        myList.Add(a.o.뎍덽(), Me.덠)
        myList.Add(a.o.뎍덭(), Me.뎘)
        myList.Add(a.o.뎍돏(), Me.덜)
        myList.Add(a.o.뎍던(), Me.뎿)

        Dim query As String = myList.ToString
        Dim strTemp As String = Me.PostRequest(a.o.뎍돌(), query)
        If strTemp IsNot Nothing Then
            Dim xCheck As String() = strTemp.Split(Chr(10))(0).Split(CChar(":"))
            If xCheck(1) = a.o.덙() Then
                Me.뎻 = a.o.뎋()
                Me.뎺 = a.o.뎋()
                Me.뎍뎮 = 0
                System.IO.File.Delete(Tools.Paths.DataFolder & a.o.뎍뎔())
                Return True
            Else
                If xCheck(1) = a.o.뎍뎙() Then
                    Me.뎍돊 = xCheck(2)
                    Return False
                End If
            End If

        End If
        Return False

    End Function

    Public Function 돃() As Object
        Dim myList As Specialized.NameValueCollection
        myList = System.Web.HttpUtility.ParseQueryString(String.Empty)
        myList.Add(a.o.뎍덓(), Me.뎻)
        myList.Add(a.o.뎍뎫(), Me.뎹)
        myList.Add(a.o.뎍뎬(), Me.뎺)
        myList.Add(a.o.뎍덯(), Me.돎)
        myList.Add(a.o.뎍덽(), Me.덠)
        myList.Add(a.o.뎍덭(), Me.뎘)
        myList.Add(a.o.뎍돏(), Me.덜)
        myList.Add(a.o.뎍던(), Me.뎿)

        Dim query As String = myList.ToString
        Dim strTemp As String = Me.PostRequest(a.o.뎍뎯(), query)
        If strTemp IsNot Nothing Then
            Dim xCheck As String() = strTemp.Split(Chr(10))
            Dim xCheck2 As String() = xCheck(0).Split(CChar(":"))

            If xCheck2(1) = a.o.덙() Then
                Me.뎥 = CType(xCheck(2), Integer)
                Me.뎍덒 = CType(xCheck(3), Integer)
                Me.뎾 = xCheck(4)
                Me.뎐 = xCheck(5)
                Me.뎍뎍 = CDate(xCheck(6))
                If xCheck.Count >= 8 AndAlso xCheck(7).ToString IsNot a.o.뎋() Then
                    Me.뎍뎮 = CType(xCheck(7), Integer)

                End If

            End If
            Return True
        End If

        Return False

    End Function

    Public Function 돊() As Object
        Me.ResetState()
        Dim myList As Specialized.NameValueCollection
        myList = System.Web.HttpUtility.ParseQueryString(String.Empty)
        myList.Add(a.o.뎍덺(), Me.뎑)
        myList.Add(a.o.뎍뎭(), Me.뎩)
        myList.Add(a.o.뎍덓(), Me.뎻)
        myList.Add(a.o.뎍뎬(), Me.뎺)
        myList.Add(a.o.뎍뎫(), Me.뎹)
        myList.Add(a.o.뎍덯(), Me.돎)
        myList.Add(a.o.뎍덽(), Me.덠)
        myList.Add(a.o.뎍덭(), Me.뎘)
        myList.Add(a.o.뎍돏(), Me.덜)
        myList.Add(a.o.뎍던(), Me.뎿)

        Dim query As String = myList.ToString

        Dim strTemp As String = Me.PostRequest(a.o.뎍덞(), query)
        If strTemp IsNot Nothing Then

            Dim xCheck As String() = strTemp.Split(Chr(10))
            Dim xCheck2 As String() = xCheck(0).Split(CChar(":"))

            Select Case xCheck2(0)
                Case a.o.덙()
                    뎍뎮 = 1

                Case a.o.뎍뎻()
                    뎍뎮 = 3
                    뎍덨 = 2
                    뎍돊 = xCheck2(1)
                    Me.덡()
                Case a.o.뎍뎺()
                    뎍뎮 = 3
                    뎍덨 = 1

                Case a.o.뎍뎹()
                    뎍뎮 = 2
                    뎍돊 = xCheck2(1)
                    System.IO.File.Delete(Tools.Paths.DataFolder & a.o.뎍뎔())
                Case Else
                    뎍뎮 = 0
            End Select

            뎍덷 = xCheck(2)
            뎍덻 = xCheck(4)
            뎍덡 = xCheck(5)
            뎍돉 = CType(xCheck(3), Boolean)
            If 뎍돊.Length > 1 Then
                MsgBox(뎍돊, MsgBoxStyle.Exclamation)
            End If
            If 뎍돉 Then
                Tools.Log(a.o.뎍돎())
            End If
            Return True
        End If


        Return False

    End Function

    Public Function 돈() As Object
        Me.ResetState()
        Dim myList As Specialized.NameValueCollection
        myList = System.Web.HttpUtility.ParseQueryString(String.Empty)
        myList.Add(a.o.뎍덺(), Me.뎑)
        myList.Add(a.o.뎍뎫(), Me.뎹)
        myList.Add(a.o.뎍덯(), Me.돎)
        myList.Add(a.o.뎍덽(), Me.덠)
        myList.Add(a.o.뎍덭(), Me.뎘)
        myList.Add(a.o.뎍돏(), Me.덜)
        myList.Add(a.o.뎍던(), Me.뎿)

        Dim query As String = myList.ToString
        Dim strTemp As String = Me.PostRequest(a.o.뎍덠(), query)
        If strTemp <> a.o.뎋() Then
            Dim xCheck As String() = strTemp.Split(Chr(10))
            Dim xCheck2 As String = xCheck(0).Split(CChar(":"))(0)

            Select Case xCheck2
                Case a.o.덙()
                    뎍덨 = 0
                Case a.o.뎍뎘()
                    뎍덨 = 2
                Case a.o.뎍덜()
                    뎍덨 = 1
            End Select

            뎍덦 = xCheck(1)
            뎍돃 = CDate(xCheck(2))
            Return True
        End If

        Return False

    End Function

#Region "Helpers"


    Private Function PostRequest(ByVal url As String, ByVal data As String) As Object


        ServicePointManager.ServerCertificateValidationCallback =
            Function(sender, certificate, chain, errors) errors = SslPolicyErrors.None

        Try

            Dim webRequest As HttpWebRequest = HttpWebRequest.Create(url)

            Dim postData As Byte() =
           System.Text.Encoding.UTF8.GetBytes(data)
            webRequest.UserAgent = a.o.뎍뎿()
            webRequest.Method = a.o.뎍뎑()
            webRequest.ContentType = a.o.뎍뎩()
            webRequest.ContentLength = postData.Length

            Dim reqStream As Stream = webRequest.GetRequestStream
            reqStream.Write(postData, 0, postData.Length)
            reqStream.Close()

            Dim realResp As HttpWebResponse = webRequest.GetResponse
            Dim responseStream As Stream = realResp.GetResponseStream
            Dim myCustomReader = New StreamReader(responseStream)
            Dim response As String = myCustomReader.ReadToEnd
            responseStream.Close()
            If response IsNot Nothing Then
                Return response
            End If
        Catch ex As Exception
            MsgBox(a.o.뎍뎾() + ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return Nothing

    End Function

    Private Function GetRegistryProductId() As Object
        Dim strTemp As String = a.o.뎋()
        Try
            Dim reg As Microsoft.Win32.RegistryKey

            If Environment.Is64BitOperatingSystem = True Then
                reg = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
            Else
                reg = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry32)
            End If
            strTemp = ToHexString(CType(reg.OpenSubKey(a.o.뎍뎐()).GetValue(a.o.뎍뎥()), Byte()))
            If strTemp = a.o.뎋() Or strTemp = Nothing Then strTemp = ToHexString(CType(reg.OpenSubKey(a.o.뎍뎐()).GetValue(a.o.뎮덒()), Byte()))
            If strTemp = a.o.뎋() Or strTemp = Nothing Then strTemp = CType(reg.OpenSubKey(a.o.뎍뎐()).GetValue(a.o.뎮뎍()), String)
        Catch ex As Exception
            strTemp = a.o.뎋()
        End Try
        Return strTemp
    End Function
    Private Function GetRegistryHardwareId() As Object
        Dim strTemp As String = a.o.뎋()
        Try
            Dim reg As Microsoft.Win32.RegistryKey
            If Environment.Is64BitOperatingSystem = True Then
                reg = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
            Else
                reg = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry32)
            End If
            strTemp = reg.OpenSubKey(a.o.뎮뎮()).GetValue(a.o.뎮덷()).ToString
            If strTemp = a.o.뎋() Or strTemp = Nothing Then strTemp = ToHexString(CType(reg.OpenSubKey(a.o.뎍뎐()).GetValue(a.o.뎮덡()), Byte()))
            If strTemp = a.o.뎋() Or strTemp = Nothing Then strTemp = ToHexString(CType(reg.OpenSubKey(a.o.뎍뎐()).GetValue(a.o.뎮덻()), Byte()))

        Catch ex As Exception
            strTemp = a.o.뎋()


        End Try
        Return strTemp

    End Function

    Private Function QueryWmi(ByVal className As String, ByVal propertyName As String) As Object
        Dim value As String
        Try
            Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher(String.Format(a.o.뎮돉(), propertyName, className))
            value = searcher.Get.Cast(Of Object)().ElementAtOrDefault(0)(propertyName).ToString.Trim()
            Return value
        Catch ex As Exception
            Return a.o.뎋()

        End Try

    End Function

    Private Function ToHexString(ByVal bytes As Byte()) As String
        Dim builder As New StringBuilder(bytes.Length * 2)
        For Each b As Byte In bytes
            builder.Append(Hex(b))
        Next
        Return builder.ToString
    End Function

    Private Function EncryptText(ByVal plainText As String, ByVal key As String) As String

        Dim rijndael As New RijndaelManaged()
        Dim md5 As New MD5CryptoServiceProvider()
        Dim keyBytes As Byte() = New Byte(31) {}
        Dim hash As Byte() =
        md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(key))
        Array.Copy(hash, 0, keyBytes, 0, 16)
        Array.Copy(hash, 0, keyBytes, 15, 16)
        rijndael.Key = keyBytes
        rijndael.Mode = CipherMode.ECB
        Dim encryptor As ICryptoTransform = rijndael.CreateEncryptor()
        Dim data As Byte() =
        System.Text.Encoding.ASCII.GetBytes(plainText)
        Return Convert.ToBase64String(encryptor.TransformFinalBlock(data, 0,
                   data.Length))
    End Function

    Private Function DecryptText(ByVal cipherText As String, ByVal key As String) As String
        Dim rijndael As New RijndaelManaged()
        Dim md5 As New MD5CryptoServiceProvider()
        Dim keyBytes As Byte() = New Byte(31) {}
        Dim hash As Byte() =
        md5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(key))
        Array.Copy(hash, 0, keyBytes, 0, 16)
        Array.Copy(hash, 0, keyBytes, 15, 16)
        rijndael.Key = keyBytes
        rijndael.Mode = CipherMode.ECB
        Dim decryptor As ICryptoTransform = rijndael.CreateDecryptor()
        Dim data As Byte() = Convert.FromBase64String(cipherText)
        Return System.Text.Encoding.ASCII.GetString(decryptor.TransformFinalBlock(data, 0, data.Length))
    End Function


#End Region


End Class
End Namespace

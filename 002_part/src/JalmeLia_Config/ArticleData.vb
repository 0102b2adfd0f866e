Imports System.Data.Odbc
Imports System.Data
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Namespace JalmeLia_Config
Public Class ArticleData

    Function Article(Optional mode As Int32 = 0, Optional filter As Object = Nothing)
        Dim connString = JalmeLia.Connections.EntityConnection()
        Dim query As String = a.o.뎋()
        Dim table As New DataTable
        Dim connection As SqlConnection


        Dim filtroCategorias1 As String = a.o.뎋()
        Dim filtroCategoria As String = a.o.뎋()
        Dim filtroTexto As String = a.o.뎋()
        Dim filtroNome As String = a.o.뎋()
        Dim filtroAtivo As String = a.o.뎋()
        Dim filtroPreco As String = a.o.뎋()
        Dim filtroTipo1 As String = a.o.뎋()
        Dim filtroTipo2 As String = a.o.뎋()
        Dim filtroCEST As String = a.o.뎋()
        Dim filtroIVAEX As String = a.o.뎋()
        Dim filtroGrupo As String = a.o.뎋()
        Dim filtroCodigo As String = a.o.뎋()
        Dim filtroBBD As String = a.o.뎋()
        Dim filtroExtra As String = a.o.뎋()


        If Tools.Settings(a.o.덻더).Length = 0 Or Not CBool(Tools.Settings(a.o.덻덝)) And Tools.Settings(a.o.덻덥).Length = 0 Or Tools.Settings(a.o.덻덿).Length = 0 Or Not Tools.DatabaseEnabled Then Return table

        Try
            Dim _searchstockmin As Int32 = Tools.Settings(a.o.덻뎴)
            Dim _searchstockmax As Int32 = Tools.Settings(a.o.덻뎌)
            Dim _stockzero As Int32 = Tools.Settings(a.o.덻덳)
            If Tools.Settings(a.o.덻뎔).Trim.Length > 0 Then
                filtroCategorias1 = a.o.덻덺 & Tools.Settings(a.o.덻뎔).ToString & a.o.덹
            End If
            If Tools.Settings(a.o.덻뎫) <> Nothing AndAlso Tools.Settings(a.o.덻뎫) > 0 Then
                filtroTipo1 = a.o.덻덯 & Tools.Settings(a.o.덻뎫)
            End If
            If Tools.Settings(a.o.덻덽) <> Nothing AndAlso Tools.Settings(a.o.덻덽) > 0 Then
                filtroCategoria = a.o.덻덭 & Tools.Settings(a.o.덻덽) & a.o.덹
            End If
            If Tools.Settings(a.o.덻돏) <> Nothing AndAlso Tools.Settings(a.o.덻돏) > 0 Then
                filtroNome = a.o.덻던 & Tools.Settings(a.o.덻돏) & a.o.덹
            End If
            If Tools.Settings(a.o.덻뎞) <> Nothing AndAlso Tools.Settings(a.o.덻뎞) > 0 Then
                filtroTexto = a.o.덻뎬 & Tools.Settings(a.o.덻뎞) & a.o.덹
            End If
            If Tools.Settings(a.o.덻돌) <> Nothing AndAlso Tools.Settings(a.o.덻돌).Trim.Length > 0 Then
                filtroCodigo = a.o.덻뎙() & a.o.덻뎯
            End If
            If Tools.Settings(a.o.덻뎭) <> Nothing AndAlso Tools.Settings(a.o.덻뎭).Trim.Length > 0 Then
                filtroCodigo &= a.o.덻덞 & a.o.덻뎆
            End If
            If Tools.Settings(a.o.덻뎻) <> Nothing AndAlso Tools.Settings(a.o.덻뎻) Then
                filtroAtivo = a.o.덻뎺
            End If
            If Tools.Settings(a.o.덻뎹) <> Nothing AndAlso Tools.Settings(a.o.덻뎹).ToString.Length > 0 Then
                Dim tipos As New List(Of String)
                tipos = Tools.Settings(a.o.덻뎹).ToString.Split(","c).ToList
                filtroTipo2 = a.o.덻돎 & (String.Join(a.o.덻덠, tipos)) & a.o.덻뎘
            End If
            If Tools.Settings(a.o.덻덜) <> Nothing AndAlso Tools.Settings(a.o.덻덜).ToString.Length > 0 Then
                filtroCEST = a.o.덻뎿 & Tools.Settings(a.o.덻덜) & a.o.덹
            End If
            If Tools.Settings(a.o.덻뎑) = 1 Then
                filtroIVAEX = a.o.덻뎩
            Else
                filtroIVAEX = a.o.덻뎾
            End If
            If Tools.Settings(a.o.독) Then
                _searchstockmin = 0
                _searchstockmax = 9999
            End If
            If Tools.Settings(a.o.덻뎐) = 2 Then
                filtroGrupo = a.o.덻뎥
            ElseIf Tools.Settings(a.o.덻뎐) = 1 Then
                filtroGrupo = a.o.돉덒
            Else
                filtroGrupo = a.o.돉뎍
            End If
            If filter IsNot Nothing Then
                filtroBBD = a.o.돉뎮 & CallByName(filter, a.o.돉덷, CallType.Get) & a.o.돉덡 & CallByName(filter, a.o.돉덻, CallType.Get) & a.o.돉돉 & (-CallByName(filter, a.o.돉덨, CallType.Get)) & a.o.돉덦 & (-CallByName(filter, a.o.돉돃, CallType.Get)) & a.o.돉돊
                If CallByName(CallByName(filter, a.o.돉돈, CallType.Get), a.o.돉뎚, CallType.Get) > 0 Then
                    filtroBBD &= a.o.돉덩 & CallByName(filter, a.o.돉돈, CallType.Get) & a.o.돉뎉 & CallByName(filter, a.o.돉돈, CallType.Get) & a.o.돉덙
                End If
            Else
                filtroBBD = a.o.돉뎠 & Tools.Settings(a.o.덻덳) & a.o.돉뎼 & (0 - _searchstockmin) & a.o.돉덦 & (0 - _searchstockmax) & a.o.돉돊
            End If
            If mode = 1 Then
                query = a.o.돉뎣 & filtroGrupo & a.o.돉뎸 & filtroIVAEX & filtroBBD & a.o.돉뎋
            ElseIf mode = 2 Then
                query = a.o.돉뎣 & filtroGrupo & a.o.돉돂 & filtroIVAEX & filtroBBD & a.o.돉뎋
            ElseIf mode = 0 Then
                query = a.o.돉뎣 & filtroGrupo & a.o.돉뎛 & filtroBBD & filtroIVAEX & filtroAtivo & filtroTipo1 & filtroTexto & filtroPreco & filtroCategorias1 & filtroCategoria & filtroNome & filtroCodigo & filtroExtra & filtroTipo2 & filtroCEST & a.o.돉뎋
            End If

        Catch ex As Exception

            Tools.Log(a.o.돉뎡)
            Tools.Log(ex.Message)
            Return table

        End Try


        Try
            connection = New SqlConnection(connString)
            connection.CreateCommand.CommandText = query
            connection.Open()

            Using adapter As New SqlDataAdapter(query, connection)
                adapter.SelectCommand.Parameters.AddWithValue(a.o.덻뎯, Tools.Settings(a.o.덻돌))
                adapter.SelectCommand.Parameters.AddWithValue(a.o.덻뎆, Tools.Settings(a.o.덻뎭))
                adapter.Fill(table)
            End Using
            connection.Close()

            Dim view As New DataView(table)
            Dim result As New DataTable

            If view.Count > 0 Then

                result = view.ToTable(False, a.o.덻덮, a.o.돉뎳, a.o.돉덶, a.o.돉돍, a.o.돉뎱, a.o.돉덧, a.o.돉덟, a.o.돉델, a.o.돉덢, a.o.돉독, a.o.돉돋, a.o.돉뎄, a.o.돉덑, a.o.돉뎓)
                result.Columns(0).ColumnName = a.o.덻덮
                result.Columns(1).ColumnName = a.o.돉돁
                result.Columns(2).ColumnName = a.o.덻뎢
                result.Columns(3).ColumnName = a.o.덷델
                result.Columns(4).ColumnName = a.o.덻뎷
                result.Columns(5).ColumnName = a.o.돉뎎
                result.Columns(6).ColumnName = a.o.돉덟
                result.Columns(7).ColumnName = a.o.돉덣
                result.Columns(8).ColumnName = a.o.돉뎀
                result.Columns(9).ColumnName = a.o.돉덪
                result.Columns(10).ColumnName = a.o.돉덛
                result.Columns(11).ColumnName = a.o.돉뎄
                result.Columns(12).ColumnName = a.o.돉뎝
                result.Columns(13).ColumnName = a.o.돉뎤

                result.Columns(0).ReadOnly = True
                result.Columns(1).ReadOnly = True
                result.Columns(2).ReadOnly = True
                result.Columns(3).ReadOnly = True
                result.Columns(4).ReadOnly = True
                result.Columns(5).ReadOnly = False
                result.Columns(6).ReadOnly = False
                result.Columns(7).ReadOnly = True
                result.Columns(8).ReadOnly = False
                result.Columns(9).ReadOnly = True
                result.Columns(10).ReadOnly = True
                result.Columns(11).ReadOnly = True
                result.Columns(12).ReadOnly = True
                result.Columns(13).ReadOnly = True

            End If

            Return result

        Catch objSqlException As SqlException

            Tools.Log(query)
            Tools.Log(a.o.돉덗 & objSqlException.ToString)
            connection.Close()

        End Try

        Return table

    End Function


    Function Article(id As Int32, text As String)


        Dim connString = JalmeLia.Connections.EntityConnection()
        Dim command As SqlCommand

        Using myConnection = New SqlConnection(connString)
            myConnection.Open()
            command = myConnection.CreateCommand
            Dim sql As String = a.o.돉뎜 & id
            command.CommandText = sql
            Dim reader As SqlDataReader = command.ExecuteReader()

            reader.Read()
            Dim code As Int32 = reader.Item(a.o.돉돀)
            reader.Close()
            command = myConnection.CreateCommand

            If Tools.Settings(a.o.덻뎐) = 1 Then
                command.CommandText = a.o.돉덕 & code & a.o.돉뎟
            Else
                command.CommandText = a.o.돉덾 & code & a.o.돉더 & code & a.o.돉덝
            End If


            Dim found As SqlDataReader = command.ExecuteReader()
            If found.HasRows And found.Read Then
                Dim articleId As Int32 = found.Item(a.o.덻덮)
                found.Close()

                command = myConnection.CreateCommand
                command.CommandText = a.o.돉덥 & a.o.돉덿 & articleId
                command.Parameters.AddWithValue(a.o.돉뎨, text)
                command.ExecuteNonQuery()
                Return True

            End If
            found.Close()

            command = myConnection.CreateCommand
            command.CommandText = a.o.돉뎪 & a.o.돉뎰 & code & a.o.돉뎒
            command.Parameters.AddWithValue(a.o.돉뎨, text)

            command.ExecuteNonQuery()
            Return True

        End Using

    End Function


    Function ArticleVariant(id As Int32, text As String)


        Dim connString = JalmeLia.Connections.EntityConnection()
        Dim command As SqlCommand

        Using myConnection = New SqlConnection(connString)
            myConnection.Open()
            command = myConnection.CreateCommand
            Dim sql As String = a.o.돉뎜 & id
            command.CommandText = sql
            Dim reader As SqlDataReader = command.ExecuteReader()

            reader.Read()
            Dim code As Int32 = reader.Item(a.o.돉돀)
            reader.Close()
            command = myConnection.CreateCommand

            If Tools.Settings(a.o.덻뎐) = 1 Then

                command.CommandText = a.o.돉덫 & code & a.o.돉돆

            Else
                command.CommandText = a.o.돉덤 & code & a.o.돉덐 & code & a.o.돉뎁
            End If


            Dim found As SqlDataReader = command.ExecuteReader()
            If found.HasRows And found.Read Then
                Dim articleId As Int32 = found.Item(a.o.덻덮)
                found.Close()

                command = myConnection.CreateCommand
                command.CommandText = a.o.돉덥 & a.o.돉덿 & articleId
                command.Parameters.AddWithValue(a.o.돉뎨, text)
                command.ExecuteNonQuery()
                Return True

            End If
            found.Close()

            command = myConnection.CreateCommand
            command.CommandText = a.o.돉뎪 & a.o.돉뎰 & code & a.o.돉뎆
            command.Parameters.AddWithValue(a.o.돉뎨, text)

            command.ExecuteNonQuery()
            Return True

        End Using

    End Function


    Function ArticleLinked(id As Int32, text As String)

        Dim connString = JalmeLia.Connections.EntityConnection
        Dim myConnection As New SqlConnection(connString)
        Dim command As SqlCommand = myConnection.CreateCommand
        command.CommandText = a.o.돉덲 & id

        myConnection.Open()

        Dim reader As SqlDataReader = command.ExecuteReader()

        If reader.HasRows And reader.Read Then
            Dim linkedValue = reader.Item(a.o.돉뎦)
            myConnection.Close()

            myConnection = New SqlConnection(connString)
            Dim update As SqlCommand = myConnection.CreateCommand
            update.CommandText = a.o.돉뎕 & a.o.돉덿 & linkedValue
            update.Parameters.AddWithValue(a.o.돉뎨, text)

            myConnection.Open()

            update.ExecuteNonQuery()

            myConnection.Close()

        End If
        myConnection.Close()
        Return True


    End Function


End Class

End Namespace

' Creates, deletes and checks Windows Task Scheduler tasks that start this program with a task
' name argument. TaskSchedulerAutoIo turns a start time, a start date and a schedule kind of
' hours, days or weeks into one trigger. It registers that trigger under the task prefix plus the
' name, so the other two methods must receive the same taskName.
Imports Microsoft.Win32.TaskScheduler
Imports System.Security.Principal

Namespace Classes
Public Class TaskSchedulerClass
    Public Shared Function TaskSchedulerAutoIo(ByVal taskName As String,
                                               ByVal schedulerType As String,
                                               ByVal value As Object,
                                               ByVal startTask As String,
                                               ByVal startdate As String,
                                               Optional mailName As String = Nothing,
                                               Optional email As String = Nothing) As Object

        ' startTask holds hours and minutes on either side of the separator; parts 7 and 30 give
        ' 7*60+30 = 450 minutes.
        Dim toko As Integer = CInt(Split(startTask, Strings.TimeSeparator())(0)) * 60 + CInt(Split(startTask, Strings.TimeSeparator())(1))

        Using tasksched As New TaskService()
            Dim taskDef As TaskDefinition = tasksched.NewTask

            ' Typed as Object so the same late-bound property sets work on each trigger class. It
            ' stays Nothing when schedulerType matches none of the three kinds.
            Dim trigger As Object = Nothing

            If schedulerType = Strings.Hours() Then
                trigger = New TimeTrigger
                ' A date-only startdate parses to midnight, so 450 minutes starts the trigger at
                ' 07:30 that day, repeating every value hours.
                trigger.StartBoundary = DateTime.Parse(startdate) + TimeSpan.FromMinutes(toko)
                trigger.Repetition.Interval = TimeSpan.FromHours(CDbl(value))
                trigger.Duration = Strings.DurationPrefix() & CInt(value) & Strings.Days2()
            End If
            'hours
            If schedulerType = Strings.Days() Then
                trigger = New DailyTrigger(1)
                trigger.StartBoundary = DateTime.Parse(startdate) + TimeSpan.FromMinutes(toko)
                trigger.DaysInterval = CInt(value)
                trigger.Duration = Strings.DurationPrefix() & CInt(value) & Strings.Days3() & startTask
            End If
            'days
            If schedulerType = Strings.Weeks() Then
                trigger = New WeeklyTrigger(DaysOfTheWeek.Sunday, 1)
                trigger.StartBoundary = DateTime.Parse(startdate) + TimeSpan.FromMinutes(toko)

                ' value needs at least seven comma-separated booleans: index 0 is Monday through 5
                ' Saturday, and 6 is Sunday. True,False,False,False,False,False,True selects
                ' Monday and Sunday.
                Dim values() As String = CStr(value).Split(","c)
                ' This clears the constructor's Sunday. Each day is added at most once, so += acts
                ' like Or.
                trigger.DaysOfWeek = Nothing
                If CBool(values(6)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Sunday
                End If
                If CBool(values(0)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Monday
                End If
                If CBool(values(1)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Tuesday
                End If
                If CBool(values(2)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Wednesday
                End If
                If CBool(values(3)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Thursday
                End If
                If CBool(values(4)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Friday
                End If
                If CBool(values(5)) = True Then
                    trigger.DaysOfWeek += DaysOfTheWeek.Saturday
                End If

                trigger.Duration = Strings.WeekDuration() + startTask

            End If
            'weeks


            taskDef.RegistrationInfo.Description = Strings.TaskDescription()

            taskDef.Principal.RunLevel = TaskRunLevel.Highest
            taskDef.Principal.UserId = WindowsIdentity.GetCurrent().Name
            ' S4U runs the task as this user whether or not they are logged on, without a stored
            ' password.
            taskDef.Principal.LogonType = TaskLogonType.S4U

            taskDef.Triggers.Add(CType(trigger, Trigger))


            taskDef.Actions.Add(New ExecAction(Strings.Quote() + New Uri(VariableGlobal.ExePath).LocalPath + Strings.ExeSuffix(),
                                                Strings.ArgPrefix() + taskName + Strings.Quote(), Nothing))
            ' CreateOrUpdate replaces an existing task with the same prefixed name.
            tasksched.RootFolder.RegisterTaskDefinition(Strings.TaskPrefix() + taskName, taskDef, TaskCreation.CreateOrUpdate, WindowsIdentity.GetCurrent().Name, Nothing, TaskLogonType.S4U, Nothing)

        End Using
        Return True
    End Function

    Public Shared Function TaskSchedulerAutoIoDelTask(taskName) As Object
        Try
            Using ts As TaskService = New TaskService()
                ' True makes deleting a missing task throw, so that case, like any other error,
                ' gives False.
                ts.RootFolder.DeleteTask(Strings.TaskPrefix() & taskName, True)
            End Using
        Catch
            Return False
        End Try
        Return True
    End Function
    Public Shared Function FileSchedulerTask(taskName As String) As Object

        Try
            Using ts As TaskService = New TaskService()
                ' Gives True only for a task that can be read and has at least one trigger. Any
                ' exception is swallowed and gives False.
                Dim ttt As Microsoft.Win32.TaskScheduler.Task = ts.GetTask(Strings.TaskPrefix() + taskName)
                Dim triggerCount = ttt.Definition.Triggers.Count
                If triggerCount > 0 Then
                    Return True
                End If
            End Using
        Catch ex As Exception

        End Try
        Return False

    End Function
End Class
End Namespace

' At startup, exits at once if another process with this assembly's name is running. Otherwise it
' names the database after the current year, routes system events to the database log, loads the
' configuration lists and starts SMS.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' The count includes this process itself, so a second copy sees 2 and stops.
            If Process.GetProcessesByName(My.Application.Info.AssemblyName).Length > 1 Then
                End
            Else
                modDataBase.NowDBName = Format(Now, "yyyy")
                AddHandler modSys.MySystem.RecordEvents, AddressOf modDataBase.RecordEvents
                modSys.GetMyIPAddress()
                modTag.Load_TagList()
                modDriver.Load_DriverList()
                modSMS.Load_SMSList()
                modSys.Load_SysSet()
                ModDataTable.Load_DataTableList()
                modAlarmGroup.Load_AlarmGroupList()
                modSMS.MySMS.Initial()
                modDataBase.RecordEvents("系統狀態", "啟動", "", "")
            End If
        End Sub

    End Class

End Namespace

''' <summary>
''' Builds the shared DriverList collection from the DriverList table, keyed by driver name. The
''' DriverType of each row selects an IDriver implementation. Only "ComRTU" creates one (clsComRTU);
''' the other listed types have empty Case branches, so those rows are skipped. Each created driver
''' receives the row's settings and has Initial called before it is added.
''' </summary>
Module modDriver
    Public DriverList As New Collection
    Public Sub Load_DriverList()
        Dim MyView As DataView = Get_DataTableSys("select * from DriverList order by id").DefaultView
        For i As Integer = 0 To MyView.Count - 1
            Dim NewDriver As IDriver
            NewDriver = Nothing
            Select Case MyView(i)("DriverType")
                Case "TCPClient"
                Case "TCPServer"
                Case "ComClient"
                Case "clsComServer"
                Case "TCPCC1000"
                Case "TCPTL1600"
                Case "TCPSDIO"
                Case "TCPRTU"
                Case "DDE"
                Case "Omron_FINSUDP"
                Case "TcpRTU"
                Case "ComRTU"
                    NewDriver = New clsComRTU
            End Select
            If NewDriver IsNot Nothing Then
                NewDriver.ID = MyView(i)("ID")
                NewDriver.DriverType = MyView(i)("DriverType")
                NewDriver.Name = MyView(i)("Name")
                ' ToString turns a NULL into empty text for the text fields, while ID, Name,
                ' TimeOut and PollTime are converted directly and fail on a NULL.
                NewDriver.Port = MyView(i)("Port").tostring
                NewDriver.Connstr = MyView(i)("Connstr").tostring
                NewDriver.Desc = MyView(i)("Desc").tostring
                NewDriver.TimeOut = MyView(i)("TimeOut")
                NewDriver.PollTime = MyView(i)("PollTime")
                NewDriver.Initial()
                ' Collection.Add throws on a duplicate key, and nothing here catches it, so a
                ' repeated Name stops the loading of every later row.
                DriverList.Add(NewDriver, NewDriver.Name)
            End If
        Next
    End Sub
End Module

''' <summary>
''' Rebuilds the shared Taglist collection from the Taglist table in index order. Each row is copied
''' into a clsTag, its alarm-status, alarm-set and alarm-ack events are wired to the module
''' handlers, and the tag is added keyed by its ID. Clear runs first, so a reload replaces the
''' earlier tags. Any error ends the loop silently and leaves the tags loaded so far in place.
''' </summary>
Module modTag
    Public Taglist As New Collection
    Public Sub Load_TagList()
        Taglist.Clear()
        Try
            Dim Tagview As DataView = Get_DataTableSys("select * from Taglist  order by [index]").DefaultView
            For i As Integer = 0 To Tagview.Count - 1
                Dim MyTag As New clsTag
                MyTag.ID = Tagview(i)("index")
                MyTag.DriverID = Tagview(i)("DriverID")
                MyTag.ConnStr = Tagview(i)("ConnStr").toString
                MyTag.TagName = Tagview(i)("TagName").toString
                MyTag.AlarmYN = Tagview(i)("AlarmYN")
                MyTag.SMSYN = Tagview(i)("SMSYN")
                MyTag.HH = Tagview(i)("HH")
                MyTag.LL = Tagview(i)("LL")
                MyTag.AlarmDelayTime = Tagview(i)("AlarmDelayTime")
                MyTag.DescName = Tagview(i)("DescName").toString
                MyTag.UnitName = Tagview(i)("UnitName").toString
                MyTag.Length = Tagview(i)("length")
                MyTag.DataMode = Tagview(i)("DataMode").toString
                MyTag.DataType = Tagview(i)("DataType").toString
                MyTag.strdecimal = Tagview(i)("strdecimal").toString
                MyTag.Unit = Tagview(i)("Unit")
                AddHandler MyTag.AlarmStatusChange, AddressOf AlarmStatusChange
                AddHandler MyTag.AlarmSetEvent, AddressOf SaveAlarmSet
                AddHandler MyTag.AlarmAckEvent, AddressOf AlarmAck
                Taglist.Add(MyTag, MyTag.ID)
            Next
        Catch ex As Exception

        End Try
    End Sub
End Module

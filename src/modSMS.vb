''' <summary>
''' Builds the shared SMSList collection from the SMSList table, keyed by SMSType rather than by
''' name. Only one sender of each type can be held, and a second row of the same type throws on Add.
''' Only "GSM" rows create a sender (clsComSMS); "Send2BEM" rows are skipped. MySMS is declared
''' WithEvents so handlers can attach to whichever sender is assigned to it.
''' </summary>
Module modSMS
    Public WithEvents MySMS As ISMS
    Public SMSList As New Collection
    Public SMSMsg(5) As String
    Public LastTime As String
    Public SmsComPort As String
    Public SmsUrl As String
    Public SmsUserid As String
    Public SmsPassword As String

    Public Sub Load_SMSList()
        Dim MyView As DataView = Get_DataTableSys("select * from SMSList order by id").DefaultView
        For i As Integer = 0 To MyView.Count - 1
            Dim NewSMS As ISMS = Nothing
            Select Case MyView(i)("SMSType")
                Case "GSM"
                    NewSMS = New clsComSMS
                Case "Send2BEM"
            End Select
            If NewSMS IsNot Nothing Then
                NewSMS.ID = MyView(i)("ID")
                NewSMS.SMSType = MyView(i)("SMSType")
                NewSMS.Name = MyView(i)("Name")
                NewSMS.Port = MyView(i)("Port").tostring
                NewSMS.Connstr = MyView(i)("Connstr").tostring
                NewSMS.Desc = MyView(i)("DescName").tostring
                SMSList.Add(NewSMS, NewSMS.SMSType)
            End If
        Next
    End Sub
End Module

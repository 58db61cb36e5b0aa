' Provides report helpers: one reads an RDLC file into an in-memory text reader, and one collects
' the checked nodes of the shared tree view. GetCustomizedReportDefinition parses the file as XML
' and returns its serialized text, so the file is closed before the caller reads anything.
' GetCheckNode walks PublicMyTree, which must be assigned beforehand, down to four levels. It
' returns the text and tooltip of each checked node as an RPTGroupType.
Imports System.Xml
Imports System.IO
Module ModReport
    Public PublicMyTree As TreeView
    ''' <summary>
    ''' The file must be well-formed XML; a parse error propagates to the caller after the stream
    ''' has been closed.
    ''' </summary>
    Public Function GetCustomizedReportDefinition(ByVal rdlc As String) As StringReader
        Dim reportStream As Stream = File.OpenRead(rdlc)

        Dim report As New XmlDocument
        Try
            report.Load(reportStream)
        Finally
            ' Finally closes the file even when Load throws.
            reportStream.Close()
        End Try

        ' OuterXml re-serializes the parsed document, so the returned reader does not depend on
        ' the file staying open.
        Dim reader As StringReader = New StringReader(
             report.OuterXml)

        Return reader
    End Function
    ''' <summary>
    ''' One selected tree node: GroupName comes from the node text and SelTag from its tooltip.
    ''' </summary>
    Public Structure RPTGroupType
        Dim GroupName As String
        Dim SelTag As String
    End Structure
    Public Function GetCheckNode() As RPTGroupType()
        ' Stays Nothing when no node is checked, so callers receive Nothing rather than an empty
        ' array.
        Dim SelGroup() As RPTGroupType

        Try
            Dim i, j, k, m As Integer
            ' The walk is depth-first and records a parent before its children; nodes below the
            ' fourth level are not visited. For example, a checked root A with a checked child B
            ' yields [A, B] in that order.
            For i = 0 To PublicMyTree.Nodes.Count - 1
                Dim mynodes As TreeNode = PublicMyTree.Nodes(i)
                If mynodes.Checked Then
                    If SelGroup Is Nothing Then
                        ReDim Preserve SelGroup(0)
                    Else
                        ' Grows the array by one slot each time: with a length of 2, ReDim
                        ' Preserve SelGroup(2) makes the length 3, and index 2 becomes the new
                        ' last entry.
                        ReDim Preserve SelGroup(SelGroup.Length)
                    End If
                    SelGroup(SelGroup.Length - 1).GroupName = mynodes.Text
                    SelGroup(SelGroup.Length - 1).SelTag = mynodes.ToolTipText
                End If
                For j = 0 To mynodes.GetNodeCount(False) - 1
                    Dim mySubnodes As TreeNode = mynodes.Nodes(j)
                    If mySubnodes.Checked Then
                        If SelGroup Is Nothing Then
                            ReDim Preserve SelGroup(0)
                        Else
                            ReDim Preserve SelGroup(SelGroup.Length)
                        End If
                        SelGroup(SelGroup.Length - 1).GroupName = mySubnodes.Text
                        SelGroup(SelGroup.Length - 1).SelTag = mySubnodes.ToolTipText
                    End If
                    For k = 0 To mySubnodes.GetNodeCount(False) - 1
                        Dim mySSubnodes As TreeNode = mySubnodes.Nodes(k)
                        If mySSubnodes.Checked Then
                            If SelGroup Is Nothing Then
                                ReDim Preserve SelGroup(0)
                            Else
                                ReDim Preserve SelGroup(SelGroup.Length)
                            End If
                            SelGroup(SelGroup.Length - 1).GroupName = mySSubnodes.Text
                            SelGroup(SelGroup.Length - 1).SelTag = mySSubnodes.ToolTipText
                        End If
                        For m = 0 To mySSubnodes.GetNodeCount(False) - 1
                            Dim myS3nodes As TreeNode = mySSubnodes.Nodes(m)
                            If myS3nodes.Checked Then
                                If SelGroup Is Nothing Then
                                    ReDim Preserve SelGroup(0)
                                Else
                                    ReDim Preserve SelGroup(SelGroup.Length)
                                End If
                                SelGroup(SelGroup.Length - 1).GroupName = myS3nodes.Text
                                SelGroup(SelGroup.Length - 1).SelTag = myS3nodes.ToolTipText
                            End If
                        Next
                    Next
                Next
            Next
        Catch ex As Exception

        End Try
        ' If an exception stops the walk, such as PublicMyTree being Nothing, the entries gathered
        ' so far are returned.
        Return SelGroup
    End Function
End Module

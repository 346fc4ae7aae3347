Imports System.Threading
Imports System.Xml
''' <summary>
''' Converts one file per call on a background thread; flagBusy is set while the conversion runs, and errorMessage tells of a failure.
''' </summary>
Public Class GPXCHANGE

    Private inputFileName As String
    Private outputFileName As String
    Private changeMode As Integer
    Public flagBusy As Boolean = False
    ' Nothing after a successful conversion; else why it failed.
    Public errorMessage As String = Nothing
    Public threadSub As Thread = Nothing

    Public Sub GPXChange(inFile As String, outFile As String, mode As Integer)
        inputFileName = inFile
        outputFileName = outFile
        changeMode = mode
        errorMessage = Nothing
        ' Set before the thread starts, so that the form's timer never sees it clear too early.
        flagBusy = True
        threadSub = New Thread(AddressOf GPXChangeTh)
        threadSub.IsBackground = True
        threadSub.Start()

    End Sub
    Private Sub GPXChangeTh()
        Try
            Dim xDoc As XmlDocument = New XmlDocument
            ' With no resolver, Load fetches no external DTD or entity.
            xDoc.XmlResolver = Nothing
            xDoc.Load(inputFileName)
            checkNode(xDoc.DocumentElement)
            xDoc.Save(outputFileName)
        Catch ex As Exception
            errorMessage = ex.Message
        End Try
        flagBusy = False
    End Sub
    Private Sub checkNode(parentNode As XmlNode)
        ' A copy of the list, so that removing an "ele" does not end the loop early.
        For Each childNode As XmlNode In parentNode.ChildNodes.Cast(Of XmlNode).ToList()
            If childNode.Name = "ele" Then
                ' Mode 0 writes zero; any other mode removes the "ele" element.
                If changeMode = 0 Then
                    childNode.InnerText = "0"
                Else
                    parentNode.RemoveChild(childNode)
                End If
            Else
                ' Only a "name" directly under "trk" changes, e.g. "Run" becomes "Run-NE".
                If parentNode.Name = "trk" And childNode.Name = "name" Then childNode.InnerText += "-NE"
                If childNode.HasChildNodes Then checkNode(childNode)
            End If
        Next
    End Sub
End Class

Imports System.Threading
Imports System.Xml
''' <summary>
''' Converts one file per call on a background thread; flagBusy is set while the conversion runs.
''' </summary>
Public Class GPXCHANGE

    Private inpuFileName As String
    Private outputFileName As String
    Private changeMode As Integer
    Public flagBusy As Boolean = False
    Public threadSub As Thread = Nothing

    Public Sub GPXChange(inFile As String, outFile As String, mode As Integer)
        inpuFileName = inFile
        outputFileName = outFile
        changeMode = mode
        threadSub = New Thread(AddressOf GPXChangeTh)
        threadSub.IsBackground = True
        threadSub.Start()

    End Sub
    Private Sub GPXChangeTh()
        flagBusy = True
        Dim xDoc As XmlDocument = New XmlDocument
        ' With no resolver, Load fetches no external DTD or entity.
        xDoc.XmlResolver = Nothing
        xDoc.Load(inpuFileName)
        Dim rootNode As XmlNode = xDoc.DocumentElement
        checkNode(rootNode)
        xDoc.Save(outputFileName)
        flagBusy = False
    End Sub
    Private Sub checkNode(parentNode As XmlNode)
        For Each childNode As XmlNode In parentNode.ChildNodes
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

' A form steps through opening a keyed XML file through XmlBasics, adding random rows, saving
' them, and reopening the file with another key and then the original one. Its buttons are enabled
' one after another, so the click handlers run in that order. The handlers share _myDS and
' _myTable, which OpenXMLTable fills; adding a row needs the file opened first. Each reopen shows
' the loaded row count in a message box.
Imports MicroFour.StrataFrame.Xml

Public Class Form1
    Private _myDS As System.Data.DataSet
    Private _myTable As System.Data.DataTable

    ''' <summary>
    ''' Any file left by an earlier run is deleted, so the first open starts from an empty file.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If System.IO.File.Exists("c:\MyXmlFile.xml") Then System.IO.File.Delete("c:\MyXmlFile.xml")

    End Sub

    Private Sub AddRecord()
        Dim r As System.Data.DataRow = _myTable.NewRow()
        ' One Random with seed 5 is kept across calls, so each added record gets the next Value2.
        Static randomX As New Random(5)
        r.Item("Value1") = "Testing"
        r.Item("Value2") = randomX.Next(1, 1000000)
        _myTable.Rows.Add(r)
    End Sub

    Private Function CreateXMLStructure() As List(Of DataColumn)
        Dim myCollection As New List(Of DataColumn)
        ' These columns define the "Sample" table for OpenXmlFile, and their names must match the
        ' ones AddRecord writes.
        myCollection.Add(XmlBasics.CreateXmlDataColumn("Value1", GetType(String), ""))
        myCollection.Add(XmlBasics.CreateXmlDataColumn("Value2", GetType(Integer), 0))
        Return myCollection
    End Function

    Private Sub OpenXMLTable(ByVal ValidationKey As String)
        ' The key is supplied on each call, so the same file can be reopened under a different
        ' key; the table is then fetched by the name "Sample" given here.
        _myDS = XmlBasics.OpenXmlFile("Sample", "c:\MyXmlFile.xml", CreateXMLStructure, True, ValidationKey)
        _myTable = _myDS.Tables("Sample")
    End Sub

    Private Sub WriteXmlToDisk()
        XmlBasics.WriteXmlFile(_myDS, "c:\MyXmlFile.xml", True)
    End Sub

    Private Sub cmdOPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOPEN.Click
        OpenXMLTable("MyHashedKey")
        cmdAdd.Enabled = True
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        AddRecord()
        cmdWrite.Enabled = True
    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        WriteXmlToDisk()
        cmdDifferent.Enabled = True
    End Sub

    Private Sub cmdDifferent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDifferent.Click
        Dim myText As String = ""
        ' The current dataset and table are disposed before OpenXMLTable replaces both fields.
        _myDS.Dispose()
        _myTable.Dispose()

        ' This button is enabled only after a write, so the file holds the saved rows when it is
        ' reopened here.
        OpenXMLTable("ADifferentKey")
        myText = "Record Count: " & _myTable.Rows.Count.ToString & vbNewLine & vbNewLine
        myText &= "Notice that when opened with the wrong hash, the records will not be loaded into the table."
        MsgBox(myText)
        cmdCorrectHash.Enabled = True
    End Sub

    Private Sub cmdCorrectHash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorrectHash.Click
        Dim myText As String = ""
        _myDS.Dispose()
        _myTable.Dispose()

        OpenXMLTable("MyHashedKey")
        myText = "Record Count: " & _myTable.Rows.Count.ToString & vbNewLine & vbNewLine
        myText &= "Notice that when opened with the correct hash, the records will be loaded into the table."
        MsgBox(myText)
    End Sub
End Class

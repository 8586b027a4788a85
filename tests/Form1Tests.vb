''' <summary>
''' Each test drives a new Form1 as the program does; its constructor deletes the file, and the
''' tests of one class run one at a time.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' The tests read this path straight after clicking Write, so it has to be the file Form1
    ''' writes its records to.
    ''' </summary>
    Private Const FileName As String = "c:\MyXmlFile.xml"

    Private Shared Function ShowForm() As Form
        Dim form As New XmlBasicsValidationKey.Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>Clicks the named buttons in turn; returns the text of the last message box shown.</summary>
    Private Shared Function Click(ByVal form As Form, ByVal ParamArray names() As String) As String
        Dim message As String = Nothing
        ' The clicked buttons show message boxes that hold up PerformClick until closed; this
        ' timer's ticks still arrive while a box is up, and each tick closes the box so the next
        ' click can run.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' Any open form other than the one under test is taken as
                                       ' the box; when none is open yet, the tick does nothing and
                                       ' waits for the next one.
                                       Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                                       If box Is Nothing Then Return
                                       ' Each box overwrites the text, so only the last box
                                       ' survives; message stays Nothing when no box appeared at
                                       ' all.
                                       message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                       box.Close()
                                   End Sub
            timer.Start()
            For Each name As String In names
                ' Each name must be a button placed directly on the form, in click order; an
                ' unknown name yields Nothing here, and PerformClick then throws.
                DirectCast(form.Controls(name), Button).PerformClick()
            Next
        End Using
        Return message
    End Function

    <Fact>
    Public Sub OpensWithOnlyOpenOrCreateEnabled()
        Using form As Form = ShowForm()
            Dim enabled = form.Controls.OfType(Of Button)().Where(Function(b) b.Enabled).Select(Function(b) b.Text)
            ' Comparing sequences means exactly one button may be enabled, and it must carry this
            ' text.
            Assert.Equal({"Open or Create XML File"}, enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OpenOrCreateEnablesAddRecord()
        Using form As Form = ShowForm()
            Click(form, "cmdOPEN")
            Assert.True(form.Controls("cmdAdd").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WriteLeavesBothRecordsWithoutTheKey()
        Using form As Form = ShowForm()
            Click(form, "cmdOPEN", "cmdAdd", "cmdAdd", "cmdWrite")
            Dim doc As New XmlDocument()
            doc.Load(FileName)
            ' Two Add clicks before Write give two Sample elements under the root.
            Assert.Equal(2, doc.SelectNodes("/*/Sample").Count)
            ' Only the hash attribute may depend on the key; the key text itself must appear
            ' nowhere in the file.
            Assert.DoesNotContain("MyHashedKey", doc.OuterXml)
        End Using
    End Sub

    <Fact>
    Public Sub DifferentKeyLoadsNoRecords()
        Using form As Form = ShowForm()
            Dim message As String = Click(form, "cmdOPEN", "cmdAdd", "cmdAdd", "cmdWrite", "cmdDifferent")
            Assert.StartsWith("Record Count: 0", message)
        End Using
    End Sub

    <Fact>
    Public Sub CorrectKeyLoadsTheRecordsAgain()
        Using form As Form = ShowForm()
            ' Loading under the wrong key must not change the file, so the original key still
            ' matches the stored hash.
            Dim message As String = Click(form, "cmdOPEN", "cmdAdd", "cmdAdd", "cmdWrite", "cmdDifferent", "cmdCorrectHash")
            Assert.StartsWith("Record Count: 2", message)
        End Using
    End Sub

    <Fact>
    Public Sub CorrectKeyLoadsNoRecordsOnceAValueIsEdited()
        Using form As Form = ShowForm()
            Click(form, "cmdOPEN", "cmdAdd", "cmdAdd", "cmdWrite", "cmdDifferent")
            Dim doc As New XmlDocument()
            doc.Load(FileName)
            ' Changing one value leaves the stored hash untouched, so the hash recomputed on load
            ' differs even under the original key.
            doc.SelectSingleNode("/*/Sample/Value1").InnerText = "Edited"
            doc.Save(FileName)
            Assert.StartsWith("Record Count: 0", Click(form, "cmdCorrectHash"))
        End Using
    End Sub
End Class

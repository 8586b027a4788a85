' Stand-in for the outside framework's XmlBasics: keeps a DataSet in an XML file together with a
' keyed hash (HMAC-SHA256) of its records, and loads the records only under the key they were
' hashed with. The key itself is never written.
Namespace MicroFour.StrataFrame.Xml

    Public Class XmlBasics

        Private Class KeyedDataSet
            Inherits DataSet

            Public ValidationKey As String
        End Class

        Public Shared Function CreateXmlDataColumn(ByVal name As String, ByVal dataType As Type, ByVal defaultValue As Object) As DataColumn
            Dim column As New DataColumn(name, dataType)
            column.DefaultValue = defaultValue
            Return column
        End Function

        Public Shared Function OpenXmlFile(ByVal tableName As String, ByVal fileName As String, ByVal columns As List(Of DataColumn), ByVal createIfMissing As Boolean, ByVal validationKey As String) As DataSet
            Dim ds As New KeyedDataSet()
            ds.ValidationKey = validationKey
            ds.Tables.Add(tableName).Columns.AddRange(columns.ToArray())
            If System.IO.File.Exists(fileName) Then
                Dim doc As New XmlDocument()
                doc.Load(fileName)
                Dim storedHash As String = doc.DocumentElement.GetAttribute("hash")
                doc.DocumentElement.RemoveAttribute("hash")
                ds.ReadXml(New XmlNodeReader(doc), XmlReadMode.IgnoreSchema)
                If storedHash <> ComputeHash(ds) Then ds.Clear()
            ElseIf createIfMissing Then
                WriteXmlFile(ds, fileName, True)
            End If
            Return ds
        End Function

        Public Shared Sub WriteXmlFile(ByVal dataSet As DataSet, ByVal fileName As String, ByVal includeSchema As Boolean)
            Dim doc As New XmlDocument()
            Using stream As New System.IO.MemoryStream()
                dataSet.WriteXml(stream, If(includeSchema, XmlWriteMode.WriteSchema, XmlWriteMode.IgnoreSchema))
                stream.Position = 0
                doc.Load(stream)
            End Using
            doc.DocumentElement.SetAttribute("hash", ComputeHash(DirectCast(dataSet, KeyedDataSet)))
            doc.Save(fileName)
        End Sub

        Private Shared Function ComputeHash(ByVal dataSet As KeyedDataSet) As String
            Using hmac As New HMACSHA256(Encoding.UTF8.GetBytes(dataSet.ValidationKey))
                Return Convert.ToBase64String(hmac.ComputeHash(Encoding.UTF8.GetBytes(dataSet.GetXml())))
            End Using
        End Function
    End Class
End Namespace

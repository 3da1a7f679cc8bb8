''' <summary>
''' The settings store: one XML file whose root holds an element per option.
''' </summary>
Public Class ConfigOpt
    Public Shared Current As New ConfigOpt
    Private strPath As String
    Private doc As XmlDocument

    Public Sub Initialize(ByVal Path As String)
        'Points the store at Path and loads its options, or none when it does not exist yet
        strPath = Path
        doc = New XmlDocument
        If File.Exists(Path) Then
            doc.LoadXml(File.ReadAllText(Path))
        Else
            doc.AppendChild(doc.CreateElement("config"))
        End If
    End Sub

    Public Function GetOption(ByVal Name As String) As String
        Dim node As XmlElement = doc.DocumentElement(Name)
        If node Is Nothing Then Return ""
        Return node.InnerText
    End Function

    Public Sub SetOption(ByVal Name As String, ByVal Value As String)
        Dim node As XmlElement = doc.DocumentElement(Name)
        If node Is Nothing Then node = doc.DocumentElement.AppendChild(doc.CreateElement(Name))
        node.InnerText = Value
    End Sub

    Public Sub Store()
        File.WriteAllText(strPath, doc.OuterXml)
    End Sub
End Class

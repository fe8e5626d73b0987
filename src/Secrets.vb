' Holds a set of Secret records keyed by name. It turns them into HTML, XML or semicolon-separated
' text, and it rebuilds them from XML. The three generators walk the records by index in insertion
' order and write the same eleven fields in the same order. FillByXMLString reads the element
' names that GenerateXML writes. All members share the record list kept in the base collection,
' and loading clears that list first.
Imports System
Imports System.Text
Imports System.Xml

''' <summary>
''' Storage and key lookup come from NameObjectCollectionBase, whose parameterless constructor
''' compares keys without regard to case.
''' </summary>
Public Class Secrets
    Inherits Collections.Specialized.NameObjectCollectionBase

    Sub New()
    End Sub

    ''' <summary>
    ''' A key that is already present is added again rather than replaced, and a later lookup by
    ''' that key finds the first entry.
    ''' </summary>
    Public Sub Add(ByVal key As String, ByVal e As Secret)
        MyBase.BaseAdd(key, e)
    End Sub

    Public Sub Clear()
        MyBase.BaseClear()
    End Sub

    ''' <summary>
    ''' Getting a missing key gives Nothing, while setting a missing key adds a new entry.
    ''' </summary>
    Default Public Property Item(ByVal key As String) As Secret
        Get
            Return CType(MyBase.BaseGet(key), Secret)
        End Get
        Set(ByVal Value As Secret)
            MyBase.BaseSet(key, Value)
        End Set
    End Property

    ''' <summary>
    ''' The index runs from 0 to Count - 1 in the order the entries were added.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As Secret
        Get
            Return CType(MyBase.BaseGet(index), Secret)
        End Get
        Set(ByVal Value As Secret)
            MyBase.BaseSet(index, Value)
        End Set
    End Property

    Public Function GetValues() As Secret()
        Dim oValues As Secret()
        ' The untyped values are copied into an array of Secret of the same length, so the caller
        ' gets a typed array in index order.
        Dim values As Object() = MyBase.BaseGetAllValues

        If Not values Is Nothing Then
            oValues = CType(Array.CreateInstance(GetType(Secret), _
              values.Length), Secret())
            Array.Copy(values, oValues, values.Length)
        End If

        Return oValues
    End Function

    Public Function GetKey(ByVal index As Integer) As String
        Return MyBase.BaseGetKey(index)
    End Function

    Public Sub Remove(ByVal key As String)
        MyBase.BaseRemove(key)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        MyBase.BaseRemoveAt(index)
    End Sub

    ''' <summary>
    ''' Builds one HTML fragment: a heading, today's date in long form, then a full-width table with
    ''' a header row and one row per record.
    ''' </summary>
    Public Function GenerateHTML() As String
        Dim iSecret As Integer
        Dim olHTML As System.Text.StringBuilder
        olHTML = New StringBuilder

        olHTML.Append("<h1>" & Application.ProductName & "</h1>")
        ' ToLongDateString follows the current culture, so this line changes with the machine's
        ' settings.
        olHTML.Append(Now.ToLongDateString & "<p/><p/>")
        olHTML.Append("<table border='1' cellpadding='0' cellspacing='0' style='border-collapse: collapse' bordercolor='#111111' width='100%'>")

        With Me
            Dim olSecret As Secret
            For iSecret = 0 To .Count - 1
                olSecret = .Item(iSecret)

                ' The header row is written inside the loop on the first pass, so an empty
                ' collection yields an empty table with no header.
                If iSecret = 0 Then
                    olHTML.Append("<tr>")
                    olHTML.Append("<td>Secretname</td>")
                    olHTML.Append("<td>Username</td>")
                    olHTML.Append("<td>Password</td>")
                    olHTML.Append("<td>URL</td>")
                    olHTML.Append("<td>Nota</td>")
                    olHTML.Append("<td>NeverExpires</td>")
                    olHTML.Append("<td>DaysToLive</td>")
                    olHTML.Append("<td>Startdate</td>")
                    olHTML.Append("<td>AutoCompleteSequence</td>")
                    olHTML.Append("<td>Created</td>")
                    olHTML.Append("<td>LastModified</td>")
                    olHTML.Append("</tr>")
                End If

                olHTML.Append("<tr>")
                olHTML.Append("<td>" & Net.WebUtility.HtmlEncode(olSecret.SecretName) & "</td>")
                olHTML.Append("<td>" & Net.WebUtility.HtmlEncode(olSecret.UserName) & "</td>")
                olHTML.Append("<td>" & Net.WebUtility.HtmlEncode(olSecret.Password) & "</td>")
                olHTML.Append("<td>" & Net.WebUtility.HtmlEncode(olSecret.URL) & "</td>")
                ' Only CRLF pairs become spaces; a lone LF stays in the cell. Values are HTML-encoded.
                olHTML.Append("<td>" & Net.WebUtility.HtmlEncode(Replace(olSecret.Nota, vbCrLf, " ")) & "</td>")
                olHTML.Append("<td>" & olSecret.NeverExpires.ToString & "</td>")
                olHTML.Append("<td>" & olSecret.DaysToLive.ToString & "</td>")
                ' In HTML, StartDate uses "/" while Created and LastModified use "-". In Format
                ' the "/" becomes the culture's date separator.
                olHTML.Append("<td>" & Format(olSecret.StartDate, "yyyy/MM/dd") & "</td>")
                olHTML.Append("<td>" & Net.WebUtility.HtmlEncode(olSecret.AutoCompleteSequence) & "</td>")
                olHTML.Append("<td>" & Format(olSecret.Created, "yyyy-MM-dd") & "</td>")
                olHTML.Append("<td>" & Format(olSecret.LastModified, "yyyy-MM-dd") & "</td>")
                olHTML.Append("</tr>")
                olSecret = Nothing
            Next
        End With

        olHTML.Append("</table>")
        Return olHTML.ToString
    End Function

    ''' <summary>
    ''' Each record becomes a secret element under one secretcaretaker root, with one lower-case
    ''' child per field.
    ''' </summary>
    Public Function GenerateXML() As String
        Dim olXML As System.Xml.XmlDocument
        Dim olRoot As XmlNode
        olXML = New XmlDocument
        olRoot = olXML.CreateNode(XmlNodeType.Element, "secretcaretaker", "")

        With Me
            Dim iSecret As Integer
            For iSecret = 0 To .Count - 1
                Dim olSecretNode, olSecretNameNode, olUserNameNode As XmlNode
                Dim olPasswordNode, olURLNode, _
                    olNotaNode, olNeverExpiresNode, olDaysToLiveNode, _
                 olStartDateNode, olAutoCompleteSequenceNode As XmlNode
                Dim olCreatedNode, olLastModifiedNode As XmlNode
                Dim olSecret As Secret

                olSecretNode = olXML.CreateNode(XmlNodeType.Element, "secret", "")
                olSecret = .Item(iSecret)
                olSecretNameNode = olXML.CreateNode(XmlNodeType.Element, "secretname", "")
                olSecretNameNode.InnerText = olSecret.SecretName
                olSecretNode.AppendChild(olSecretNameNode)
                olUserNameNode = olXML.CreateNode(XmlNodeType.Element, "username", "")
                olUserNameNode.InnerText = olSecret.UserName
                olSecretNode.AppendChild(olUserNameNode)
                olPasswordNode = olXML.CreateNode(XmlNodeType.Element, "password", "")
                olPasswordNode.InnerText = olSecret.Password
                olSecretNode.AppendChild(olPasswordNode)
                olURLNode = olXML.CreateNode(XmlNodeType.Element, "url", "")
                olURLNode.InnerText = olSecret.URL
                olSecretNode.AppendChild(olURLNode)
                olNotaNode = olXML.CreateNode(XmlNodeType.Element, "nota", "")
                ' InnerText escapes markup characters, so a Nota holding < or & stays plain text
                ' and keeps its line breaks.
                olNotaNode.InnerText = olSecret.Nota
                olSecretNode.AppendChild(olNotaNode)
                olNeverExpiresNode = olXML.CreateNode(XmlNodeType.Element, "neverexpires", "")
                ' Boolean and Integer values are written with ToString, giving text such as True
                ' or 30, which CBool and CInt read back in FillByXMLString.
                olNeverExpiresNode.InnerText = olSecret.NeverExpires.ToString
                olSecretNode.AppendChild(olNeverExpiresNode)
                olDaysToLiveNode = olXML.CreateNode(XmlNodeType.Element, "daystolive", "")
                olDaysToLiveNode.InnerText = olSecret.DaysToLive.ToString
                olSecretNode.AppendChild(olDaysToLiveNode)
                olStartDateNode = olXML.CreateNode(XmlNodeType.Element, "startdate", "")
                ' All three dates use the yyyy/MM/dd pattern, and FillByXMLString checks them with
                ' IsDate before converting.
                olStartDateNode.InnerText = Format(olSecret.StartDate, "yyyy/MM/dd")
                olSecretNode.AppendChild(olStartDateNode)
                olAutoCompleteSequenceNode = olXML.CreateNode(XmlNodeType.Element, "autocompletesequence", "")
                olAutoCompleteSequenceNode.InnerText = olSecret.AutoCompleteSequence
                olSecretNode.AppendChild(olAutoCompleteSequenceNode)
                olCreatedNode = olXML.CreateNode(XmlNodeType.Element, "created", "")
                olCreatedNode.InnerText = Format(olSecret.Created, "yyyy/MM/dd")
                olSecretNode.AppendChild(olCreatedNode)
                olLastModifiedNode = olXML.CreateNode(XmlNodeType.Element, "lastmodified", "")
                olLastModifiedNode.InnerText = Format(olSecret.LastModified, "yyyy/MM/dd")
                olSecretNode.AppendChild(olLastModifiedNode)
                olSecret = Nothing
                olRoot.AppendChild(olSecretNode)
            Next
        End With

        olXML.AppendChild(olRoot)
        ' The root is attached only after every record, and InnerXml returns the markup without an
        ' XML declaration.
        Return olXML.InnerXml
    End Function

    ''' <summary>
    ''' Produces one header line and one line per record. Every field is in double quotes, fields
    ''' are split by semicolons and lines end with CRLF.
    ''' </summary>
    Public Function GenerateCSV() As String
        Dim iSecret As Integer
        Dim olCSV As StringBuilder
        olCSV = New StringBuilder

        With Me
            Dim olSecret As Secret
            For iSecret = 0 To .Count - 1
                olSecret = .Item(iSecret)

                ' As in GenerateHTML, the header is written on the first pass only, so no records
                ' gives an empty string.
                If iSecret = 0 Then
                    olCSV.Append("""Secretname"";")
                    olCSV.Append("""Username"";")
                    olCSV.Append("""Password"";")
                    olCSV.Append("""URL"";")
                    olCSV.Append("""Nota"";")
                    olCSV.Append("""NeverExpires"";")
                    olCSV.Append("""DaysToLive"";")
                    olCSV.Append("""Startdate"";")
                    olCSV.Append("""AutoCompleteSequence"";")
                    olCSV.Append("""Created"";")
                    olCSV.Append("""LastModified""" & vbCrLf)
                End If

                ' A double quote inside a value is doubled, so ab"c becomes "ab""c".
                olCSV.Append("""" & Replace(olSecret.SecretName, """", """""") & """;")
                olCSV.Append("""" & Replace(olSecret.UserName, """", """""") & """;")
                olCSV.Append("""" & Replace(olSecret.Password, """", """""") & """;")
                olCSV.Append("""" & Replace(olSecret.URL, """", """""") & """;")
                ' CRLF inside Nota becomes a space so a record stays on one line. A quote inside a
                ' value is doubled.
                olCSV.Append("""" & Replace(Replace(olSecret.Nota, vbCrLf, " "), """", """""") & """;")
                olCSV.Append("""" & olSecret.NeverExpires.ToString & """;")
                olCSV.Append("""" & olSecret.DaysToLive.ToString & """;")
                olCSV.Append("""" & Format(olSecret.StartDate, "yyyy/MM/dd") & """;")
                olCSV.Append("""" & Replace(olSecret.AutoCompleteSequence, """", """""") & """;")
                olCSV.Append("""" & Format(olSecret.Created, "yyyy/MM/dd") & """;")
                ' The last field ends with CRLF instead of a semicolon.
                olCSV.Append("""" & Format(olSecret.LastModified, "yyyy/MM/dd") & """" & vbCrLf)
                olSecret = Nothing
            Next
        End With

        Return olCSV.ToString
    End Function

    ''' <summary>
    ''' Replaces the whole contents with the secrets found in an XML string, adding them in document
    ''' order.
    ''' </summary>
    Public Sub FillByXMLString(ByVal sXML As String)
        ' Clearing comes before parsing, so XML that LoadXml rejects leaves the collection empty.
        Me.Clear()
        Dim olXmlDocument As New XmlDocument
        ' With no resolver, external entities and DTDs are not fetched while the string loads.
        olXmlDocument.XmlResolver = Nothing
        olXmlDocument.LoadXml(sXML)
        ' The //secret path matches secret elements at any depth, not only those directly under
        ' the root.
        For Each olNode As XmlNode In olXmlDocument.SelectNodes("//secret")
            Dim olSecret As New Secret
            With olSecret
                Dim sDateGet As String
                .SecretName = GetNodeText(olNode, "secretname")
                .UserName = GetNodeText(olNode, "username")
                .Password = GetNodeText(olNode, "password")
                .URL = GetNodeText(olNode, "url")
                .Nota = GetNodeText(olNode, "nota")
                ' A missing element gives an empty string. CBool and CInt throw on text they
                ' cannot convert, which ends the load and keeps only the records added so far.
                .NeverExpires = CBool(GetNodeText(olNode, "neverexpires"))
                .DaysToLive = CInt(GetNodeText(olNode, "daystolive"))
                sDateGet = GetNodeText(olNode, "startdate")
                ' A date that is missing or unreadable becomes the current date and time instead
                ' of stopping the load.
                If IsDate(sDateGet) Then
                    .StartDate = CDate(sDateGet)
                Else
                    .StartDate = Now()
                End If
                .AutoCompleteSequence = GetNodeText(olNode, "autocompletesequence")
                sDateGet = GetNodeText(olNode, "created")
                If IsDate(sDateGet) Then
                    .Created = CDate(sDateGet)
                Else
                    .Created = Now()
                End If
                sDateGet = GetNodeText(olNode, "lastmodified")
                If IsDate(sDateGet) Then
                    .LastModified = CDate(sDateGet)
                Else
                    .LastModified = Now()
                End If
            End With
            ' The secret name is the key, and two secrets with the same name are both kept.
            Me.Add(olSecret.SecretName, olSecret)
        Next
    End Sub

    ''' <summary>
    ''' Returns the text of the first child with the given name, or an empty string when there is
    ''' none, so callers never receive Nothing.
    ''' </summary>
    Private Function GetNodeText(ByVal oNode As XmlNode, ByVal sChildNode As String) As String
        Dim oChildnode As XmlNode = oNode.SelectSingleNode(sChildNode)
        If oChildnode Is Nothing Then Return ""
        Return oChildnode.InnerText
    End Function
End Class

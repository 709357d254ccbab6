' Stand-in for the SharePoint client object model (Microsoft.SharePoint.Client) and, with it, the
' SharePoint server: only the members that GMap3 calls. ExecuteQuery reads the items of each loaded
' list from <root>/<host>/<site path>/<list title>.xml, where <root> is the environment variable
' SHAREPOINT_SITES. The file holds one element per item with one child element per field; a field
' with Type="Number" is read as a Double, as SharePoint gives a Number field, or as Nothing when
' it is empty, as SharePoint gives a Number field with no value stored.
Namespace Global.Microsoft.SharePoint.Client

    Public Class ClientContext
        Implements IDisposable

        Private ReadOnly siteUrl As String
        Private ReadOnly loaded As New Generic.List(Of ListItemCollection)

        Public Sub New(siteUrl As String)
            Me.siteUrl = siteUrl
        End Sub

        Public ReadOnly Property Web As New Web

        Public Sub Load(items As ListItemCollection)
            loaded.Add(items)
        End Sub

        ' The items reach their collections only here, as with the real client's round trip.
        Public Sub ExecuteQuery()
            Dim site As New Uri(siteUrl)
            Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("SHAREPOINT_SITES"), site.Host & site.AbsolutePath)
            For Each items As ListItemCollection In loaded
                Dim file As String = Path.Combine(folder, items.ListTitle & ".xml")
                If Not IO.File.Exists(file) Then
                    Throw New FileNotFoundException("List '" & items.ListTitle & "' does not exist at site with URL '" & siteUrl & "'.", file)
                End If
                items.Fill(XDocument.Load(file).Root.Elements())
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            loaded.Clear()
        End Sub
    End Class

    Public Class Web
        Public ReadOnly Property Lists As New ListCollection
    End Class

    Public Class ListCollection
        Public Function GetByTitle(title As String) As List
            Return New List(title)
        End Function
    End Class

    Public Class List
        Private ReadOnly title As String

        Friend Sub New(title As String)
            Me.title = title
        End Sub

        Public Function GetItems(query As CamlQuery) As ListItemCollection
            Return New ListItemCollection(title)
        End Function
    End Class

    Public Class CamlQuery
        Public Property ViewXml As String
    End Class

    Public Class ListItemCollection
        Implements IEnumerable(Of ListItem)

        Friend ReadOnly ListTitle As String
        Private ReadOnly items As New Generic.List(Of ListItem)

        Friend Sub New(listTitle As String)
            Me.ListTitle = listTitle
        End Sub

        Friend Sub Fill(elements As IEnumerable(Of XElement))
            For Each element As XElement In elements
                items.Add(New ListItem(element))
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ListItem) Implements IEnumerable(Of ListItem).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetObjectEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ListItem
        Private ReadOnly fields As XElement

        Friend Sub New(fields As XElement)
            Me.fields = fields
        End Sub

        Public ReadOnly Property Id As Integer
            Get
                Return CInt(fields.Element("ID"))
            End Get
        End Property

        Default Public ReadOnly Property Item(fieldName As String) As Object
            Get
                Dim field As XElement = fields.Element(fieldName)
                If CStr(field.Attribute("Type")) = "Number" Then Return If(field.IsEmpty, Nothing, CType(CDbl(field), Object))
                Return field.Value
            End Get
        End Property
    End Class

End Namespace

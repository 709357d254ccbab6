' Loads address records from a SharePoint list, shows them in a grid and a combo box, and drives
' an embedded web map page through its script functions. Each load fills two tables with the same
' rows. `table2` stays as the full list, while `table` is what the grid shows and is rebuilt by
' the distance search. Map markers are added by calling `AddMarker` or `ShowMarker` in the loaded
' page, and reloading the page clears them.
Imports System.Data.OleDb
Imports System.Math
Imports System.IO
Imports System.Security
Imports Microsoft.SharePoint.Client

Public Class Form1
    ''' <summary>
    ''' The rows shown in the grid and used for map markers; the distance search clears and refills
    ''' it.
    ''' </summary>
    Dim table As New DataTable
    ''' <summary>
    ''' The full list as loaded, kept unchanged so repeated searches always start from every record.
    ''' </summary>
    Dim table2 As New DataTable
    Dim collListItem As ListItemCollection
    Dim sLat As String
    Dim sLng As String

    'Get address data from SharePoint Lists then populate WebBrowser1, Datarid1 and combobox
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate("http://intranet.example/os/kpi/Documents/AddressMap.html")

        table.Columns.Add("Id")
        table.Columns.Add("Name")
        table.Columns.Add("Address")
        ' Coordinates and distance are typed `Double` so the grid sorts them numerically; the
        ' first three columns default to `String`.
        table.Columns.Add("Latitude", Type.GetType("System.Double"))
        table.Columns.Add("Longitude", Type.GetType("System.Double"))
        table.Columns.Add("Distance", Type.GetType("System.Double"))

        table2.Columns.Add("Id")
        table2.Columns.Add("Name")
        table2.Columns.Add("Address")
        table2.Columns.Add("Latitude", Type.GetType("System.Double"))
        table2.Columns.Add("Longitude", Type.GetType("System.Double"))
        table2.Columns.Add("Distance", Type.GetType("System.Double"))

        DataGridView1.DataSource = table

        ' Widths are set by index, so they depend on the grid generating its columns in the
        ' table's column order.
        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 100
        DataGridView1.Columns(2).Width = 300
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 80
        DataGridView1.Columns(5).Width = 50

    End Sub
    'Navigate to AddressMap. html file 
    Private Sub MapSearch_Click(sender As Object, e As EventArgs) Handles MapSearch.Click
        WebBrowser1.Navigate("file://C:/Users/mapuser/PhpstormProjects/Test/AddressMap.html")
    End Sub
    'Client load the address data 
    Private Sub AddressList_Click(sender As Object, e As EventArgs) Handles AddressList.Click
        Dim sSiteUrl As String = "http://intranet.example/os/kpi"
        Using context As ClientContext = New ClientContext(sSiteUrl)
            Dim oList As List = context.Web.Lists.GetByTitle("AddressList")
            Dim camlQuery As CamlQuery = New CamlQuery()
            ' An empty view applies no filter, so the query asks for the list's items without
            ' conditions.
            camlQuery.ViewXml = "<View/>"
            collListItem = oList.GetItems(camlQuery)
            context.Load(collListItem)
            ' `Load` only queues the request; this one round trip fetches the items, and they
            ' can't be read before it.
            context.ExecuteQuery()
        End Using
        table.Clear()
        table2.Clear()
        ComboBox1.Items.Clear()
        ' The items' field values were fetched before the context was disposed, so they can still
        ' be read here.
        For Each oListItem As ListItem In collListItem
            ' Distance starts at 0 until a search computes the real value.
            table.Rows.Add(oListItem.Id, oListItem("Title"), oListItem("Address"), oListItem("Latitude"), oListItem("Longitude"), 0)
            table2.Rows.Add(oListItem.Id, oListItem("Title"), oListItem("Address"), oListItem("Latitude"), oListItem("Longitude"), 0)
            ComboBox1.Items.Add(oListItem("Title"))
        Next
        DataGridView1.DataSource = table
    End Sub
    'Calculate the distance between location based on lat. and long. 
    Private Sub CalculateDistance_Click(sender As Object, e As EventArgs) Handles CalculateDistance.Click
        ' Single quotes are doubled so a name containing an apostrophe still matches inside the
        ' filter expression.
        Dim arrSelectedRow As DataRow() = table2.Select("Name = '" & Replace(ComboBox1.Text, "'", "''") & "'")
        ' A blank selection does nothing.
        If Trim(ComboBox1.Text) = "" Then
        Else
            If Not arrSelectedRow Is Nothing AndAlso arrSelectedRow.Length > 0 AndAlso Not IsDBNull(arrSelectedRow(0)(3)) AndAlso Not IsDBNull(arrSelectedRow(0)(4)) Then
                sLat = arrSelectedRow(0)(3)
                sLng = arrSelectedRow(0)(4)
            Else
                Exit Sub
            End If
            Dim Lat1 As Double = Convert.ToDouble(arrSelectedRow(0)(3))
            Dim Lon1 As Double = Convert.ToDouble(arrSelectedRow(0)(4))
            Dim Lat2 As Double
            Dim Lon2 As Double
            Dim d As Double
            ' Reloading the map page drops any markers from an earlier search.
            WebBrowser1.Navigate("http://intranet.example/os/kpi/Documents/AddressMap.html")
            table.Clear()
            For Each row As DataRow In table2.Rows
                ' An employee with no latitude or longitude stored has no distance, so is left out.
                If IsDBNull(row("Latitude")) OrElse IsDBNull(row("Longitude")) Then Continue For
                Lat2 = row("Latitude")
                Lon2 = row("Longitude")
                ' Spherical law of cosines. 90 minus latitude gives the angle from the pole, and
                ' 6371 is the Earth's mean radius in km, so d is in kilometres. For example, two
                ' points on the equator one degree of longitude apart give acos(cos 1°) × 6371,
                ' about 111.2 km.
                ' Rounding can push the sum just past 1 for the same point, so it is held at 1.
                d = Acos(Min(1, (Math.Cos(DegreesToRadians(90 - Lat1)) * Cos(DegreesToRadians(90 - Lat2))) + Math.Sin(DegreesToRadians(90 - Lat1)) * Sin(DegreesToRadians(90 - Lat2)) * Cos(DegreesToRadians(Lon1 - Lon2)))) * 6371
                ' Keeps rows within the radius in km typed in `TextBox1`. For example, with 5, a
                ' row 3.2 km away is kept; the selected record itself gives d = 0 and is always
                ' kept.
                If d <= Convert.ToDouble(TextBox1.Text) Then
                    table.Rows.Add(row("ID"), row("Name"), row("Address"), row("Latitude"), row("Longitude"), d)
                End If
            Next
            DataGridView1.DataSource = table
            ' Sorting by Distance puts the nearest records first, with the selected one at the
            ' top.
            DataGridView1.Sort(DataGridView1.Columns(5), System.ComponentModel.ListSortDirection.Ascending)
        End If

    End Sub
    ''' <summary>
    ''' For example, 180 degrees gives π radians.
    ''' </summary>
    Private Function DegreesToRadians(degrees As Double) As Double
        Return degrees * PI / 180
    End Function
    Private Function RadiansToDegrees(radians As Double) As Double
        Return radians * 180 / PI
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Requires the map page to be loaded; passes the four text boxes in `AddMarker`'s order:
        ' latitude, longitude, name, address.
        WebBrowser1.Document.InvokeScript("AddMarker", New [Object]() {TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text})
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Reacts only on the Id column and on data rows, not the header, whose row index is -1.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            ' The offsets from column 0 pick Latitude (+3), Longitude (+4), Name (+1) and Address
            ' (+2), matching the argument order used for `AddMarker`.
            WebBrowser1.Document.InvokeScript("ShowMarker", New [Object]() {DataGridView1(e.ColumnIndex + 3, e.RowIndex).Value, DataGridView1(e.ColumnIndex + 4, e.RowIndex).Value, DataGridView1(e.ColumnIndex + 1, e.RowIndex).Value, DataGridView1(e.ColumnIndex + 2, e.RowIndex).Value})
        End If
    End Sub

    Private Sub MapData_Click(sender As Object, e As EventArgs) Handles MapData.Click
        ' Marks only the rows currently in `table`: the whole list after loading, or the filtered
        ' result after a search.
        For Each row As DataRow In table.Rows
            WebBrowser1.Document.InvokeScript("AddMarker", New [Object]() {row("Latitude"), row("Longitude"), row("Name"), row("Address")})
        Next
    End Sub

    Private Sub ClearMap_Click(sender As Object, e As EventArgs) Handles ClearMap.Click
        ' Reloading the page resets it and removes every marker added through script.
        WebBrowser1.Navigate("http://intranet.example/os/kpi/Documents/AddressMap.html")
    End Sub
End Class

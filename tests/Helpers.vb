Imports MySqlConnector

''' <summary>The test's own rows in the started database: each test works on a visit of its own.</summary>
Public Module Db

    Private ReadOnly _random As New Random()

    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using conn As New MySqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            conn.Open()
            Dim cmd As New MySqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A new visit of patient P0001 with doctor D001; with a consultation unless told. Gives its visit number.</summary>
    Public Function NewVisit(Optional ByVal withConsult As Boolean = True) As Integer
        Dim visitNo As Integer
        SyncLock _random
            visitNo = _random.Next(100000, 2000000000)
        End SyncLock
        If withConsult Then Scalar("INSERT INTO OP_CONSULT (VSC_SLNO, PT_NO, DO_CODE, CANCELLED) VALUES (@p0, 'P0001', 'D001', 'N')", visitNo)
        Return visitNo
    End Function

    Public Function OpnKey(ByVal visitNo As Integer) As Integer
        Return Scalar("SELECT OPN_KEY FROM OP_CONSULT WHERE VSC_SLNO = @p0", visitNo)
    End Function

    ''' <summary>A saved ER medication of the visit, serial slno, of item itemCode.</summary>
    Public Sub SavedMedication(ByVal visitNo As Integer, ByVal slno As Integer, ByVal itemCode As String, ByVal genericName As String,
                               Optional ByVal givenBy As String = Nothing, Optional ByVal removed As Integer = 0)
        Scalar("INSERT INTO ER_MEDICATION (OPN_KEY, ITEM_SLNO, DO_CODE, PT_NO, VSC_SLNO, GENERIC_CODE, GENERIC_NAME, ITEM_CODE, MEDICINE_NAME, " &
               "DOSAGE, UOM_CODE, ROUTE, ROUTE_CODE, ORDER_DATE, ORDER_TIME, GIVEN_BY, GIVEN_TIME, CHECKED_BY, REMOVED) VALUES (@p0, @p1, 'D001', 'P0001', @p2, " &
               "CONCAT('G', @p3), @p4, @p3, @p4, 1, 'TAB', 'Oral', 'PO', '2026-12-15', '10:00', @p5, IF(@p5 IS NULL, NULL, '10:30'), @p5, @p6)",
               OpnKey(visitNo), slno, visitNo, itemCode, genericName, givenBy, removed)
    End Sub

End Module

''' <summary>Drives the started page over HTTP as a browser does: a GET, then the form posted back.</summary>
Public Class PageClient

    Private ReadOnly _http As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer()})
    Private ReadOnly _url As String
    Public Property Html As String

    Public Sub New(ByVal visitNo As Integer)
        _url = "http://127.0.0.1:8080/EMR/ERDoctorsNotes.aspx?DoCode=D001&pt_no=P0001&VisitNo=" & visitNo & "&VisitDate=15/12/2026"
        Html = _http.GetStringAsync(_url).Result
    End Sub

    ''' <summary>The name of a field in the repeater's footer row (the last item that has an add button).</summary>
    Public Function Footer(ByVal repeater As String, ByVal field As String) As String
        Dim items = Regex.Matches(Html, "name=""" & repeater & "\$(ctl\d+)\$imgAdd""")
        Return repeater & "$" & items(items.Count - 1).Groups(1).Value & "$" & field
    End Function

    ''' <summary>
    ''' Posts the form back with every enabled field as rendered, clicking the control named (an image button
    ''' as name.x/name.y, a postback button through __EVENTTARGET); fields are "name=value" beside the clicked control.
    ''' </summary>
    Public Function Post(ByVal click As String, ByVal ParamArray fields() As String) As PageClient
        Dim form As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input([^>]*)>")
            Dim a = Regex.Matches(tag.Groups(1).Value, "(\w+)=""([^""]*)""").Cast(Of Match).ToDictionary(Function(m) m.Groups(1).Value, Function(m) Net.WebUtility.HtmlDecode(m.Groups(2).Value))
            Dim type As String = If(a.ContainsKey("type"), a("type"), "text")
            If a.ContainsKey("name") AndAlso Not a.ContainsKey("disabled") AndAlso {"text", "hidden"}.Contains(type) Then form(a("name")) = If(a.ContainsKey("value"), a("value"), "")
        Next
        Dim prefix As String = click.Substring(0, click.LastIndexOf("$") + 1)
        For Each field As String In fields
            form(prefix & field.Split("="c)(0)) = field.Substring(field.IndexOf("=") + 1)
        Next
        If click = "btnMedicationData" Then
            form("__EVENTTARGET") = click
        ElseIf click = "btSave" Then
            form(click) = "Save"
        Else
            form(click & ".x") = "5"
            form(click & ".y") = "5"
        End If
        Html = _http.PostAsync(_url, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    ''' <summary>The shown rows of the repeater, each as its cells' text.</summary>
    Public Function Rows(ByVal repeater As String) As List(Of String())
        Dim split As Integer = Html.IndexOf("id=""UpdatePanel4""")
        Dim part As String = If(repeater = "rptItemSelection", Html.Substring(0, split), Html.Substring(split))
        Return Regex.Matches(part, "<tr class=""TableData""[^>]*>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match).Select(
            Function(row) Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match).Select(
                Function(cell) Regex.Replace(Regex.Replace(cell.Groups(1).Value, "<[^>]+>", ""), "\s+", " ").Trim()).ToArray()).ToList()
    End Function

    ''' <summary>The value of the input with that name.</summary>
    Public Function Value(ByVal name As String) As String
        Dim m = Regex.Match(Html, "name=""" & Regex.Escape(name) & """[^>]*value=""([^""]*)""")
        Return If(m.Success, Net.WebUtility.HtmlDecode(m.Groups(1).Value), "")
    End Function

End Class

''' <summary>
''' One user's visit to the page on the site that `bash site.sh test` started: the last response, and
''' postbacks that carry the page's form fields as a browser does.
''' </summary>
Public Class PageSession

    Public Shared ReadOnly Url As String = Environment.GetEnvironmentVariable("SITE_URL")

    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Public Property Html As String

    Public Sub New()
        Html = client.GetStringAsync(Url).Result
    End Sub

    ''' <summary>Chooses a value in one of the page's lists, which posts back on change.</summary>
    Public Sub Choose(ByVal list As String, ByVal value As String)
        PostBack(list, list, value)
    End Sub

    ''' <summary>Clicks Search or Clear with that text in the Report ID box.</summary>
    Public Sub Click(ByVal button As String, Optional ByVal reportID As String = "")
        PostBack("", "txtReportID", reportID, button, "x")
    End Sub

    Private Sub PostBack(ByVal eventTarget As String, ByVal ParamArray nameValuePairs() As String)
        Dim form = Fields()
        form("__EVENTTARGET") = eventTarget
        For i = 0 To nameValuePairs.Length - 1 Step 2
            form(nameValuePairs(i)) = nameValuePairs(i + 1)
        Next
        Html = client.PostAsync(Url, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>The fields that the page's form posts: its inputs, less the buttons, and its lists.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            If Not input.Value.Contains("type=""submit""") Then
                form(Attribute(input.Value, "name")) = WebUtility.HtmlDecode(Attribute(input.Value, "value"))
            End If
        Next
        For Each list In {"DRPstockperiod", "DRPmonth", "DRPyear"}
            form(list) = Regex.Match(Html, "<select name=""" & list & """[\s\S]*?<option selected=""selected"" value=""([^""]*)""").Groups(1).Value
        Next
        Return form
    End Function

    ''' <summary>The options of a list, each as "value:text".</summary>
    Public Function Options(ByVal list As String) As String()
        Dim listHtml = Regex.Match(Html, "<select name=""" & list & """[\s\S]*?</select>").Value
        Return (From m As Match In Regex.Matches(listHtml, "value=""([^""]*)"">([^<]*)<")
                Select m.Groups(1).Value & ":" & m.Groups(2).Value).ToArray()
    End Function

    ''' <summary>The rows of the list, each as its cells' text joined by "|".</summary>
    Public Function Rows() As String()
        Return (From row As Match In Regex.Matches(Html, "<tr class=""TableData""[\s\S]*?</tr>")
                Select String.Join("|", From cell As Match In Regex.Matches(row.Value, "<td[^>]*>([\s\S]*?)</td>")
                                        Select Regex.Replace(cell.Groups(1).Value, "<[^>]*>", "").Trim())).ToArray()
    End Function

    Public Function ReportIDs() As Integer()
        Return (From m As Match In Regex.Matches(Html, "\$hidReportID""[^>]*value=""(\d+)""") Select CInt(m.Groups(1).Value)).ToArray()
    End Function

    Public Function AddLinkRendered() As Boolean
        Return Html.Contains("id=""btnAdd""")
    End Function

    ''' <summary>The href that the page's last script gives the Add link.</summary>
    Public Function AddLinkHref() As String
        Return Regex.Match(Html, "\$\('#btnAdd'\)\.attr\('href','([^']*)'\)", RegexOptions.RightToLeft).Groups(1).Value
    End Function

    ''' <summary>Whether the last of the page's scripts that shows or hides the Add link shows it.</summary>
    Public Function AddLinkShown() As Boolean
        Dim last = Regex.Match(Html, "\$\('#btnAdd'\)\.(css\('display','\w+'\)|show\(\)|hide\(\))", RegexOptions.RightToLeft).Groups(1).Value
        Return last = "show()" OrElse last = "css('display','block')"
    End Function

    Public Function ShowsError(ByVal message As String) As Boolean
        Return Html.Contains("ShowError('Error','" & message)
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value
    End Function

End Class

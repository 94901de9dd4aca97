Imports Npgsql
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI

''' <summary>
''' The jobs of the page, run through the site that `bash site.sh test` started, on the sample data of
''' src/App_Data/sample.sql, for its hospital H001. The tests run one after another: one of them makes
''' the database unreachable for a moment.
''' </summary>
Public Class MonthlyInputViewTests

    ''' <summary>
    ''' These values are read once, when the class is first used, so every test shares the same
    ''' pair. They must agree with the Now.Year that the site uses in GetStockPeriod.
    ''' </summary>
    Private Shared ReadOnly ThisYear As Integer = Now.Year
    Private Shared ReadOnly LastYear As Integer = Now.Year - 1
    ''' <summary>
    ''' SITE_ROOT must point at the site's folder. Loading its web.config lets the tests read the
    ''' same LogFile setting and BloodBank connection string that the site uses.
    ''' </summary>
    Private Shared ReadOnly WebConfig As XDocument = XDocument.Load(Path.Combine(Environment.GetEnvironmentVariable("SITE_ROOT"), "web.config"))

    <Fact>
    Public Sub OpenTheList()
        Dim page As New PageSession()

        Assert.Contains("Blood Bank :: Monthly Input View", page.Html)
        Assert.Contains("Monthly Inputs List", page.Html)
        ' StockMonthYear: the month's digits, one or two, then the year; no stock month of hospital H002.
        Assert.Equal({"0:All", $"3{ThisYear}:March {ThisYear}", $"12{LastYear}:December {LastYear}"}, page.Options("DRPstockperiod"))
        ' Months are valued 1 to 12, with 0 for All. These are the same numbers that the Add link
        ' carries as M.
        Assert.Equal("0:All,1:January,2:February,3:March,4:April,5:May,6:June,7:July,8:August,9:September,10:October,11:November,12:December",
                     String.Join(",", page.Options("DRPmonth")))
        Assert.Equal({"0:All", $"{ThisYear}:{ThisYear}", $"{LastYear}:{LastYear}"}, page.Options("DRPyear"))
        ' Every list starts at All, which is why the unfiltered list is shown and the Add link is
        ' absent.
        Assert.All({"DRPstockperiod", "DRPmonth", "DRPyear"}, Sub(list) Assert.Equal("0", page.Fields()(list)))
        ' Every input of H001, none of H002's; the created date as dd/MM/yyyy.
        Assert.Equal({$"1|Anna Joseph|02/04/{ThisYear}|March, {ThisYear}",
                      $"2|Rahul Menon|03/04/{LastYear}|March, {LastYear}",
                      $"3|Anna Joseph|06/12/{LastYear}|November, {LastYear}"}, page.Rows())
        ' When month and year are both All there is no single month to add, so the link is left
        ' out of the markup altogether rather than hidden.
        Assert.False(page.AddLinkRendered())
    End Sub

    <Fact>
    Public Sub ChooseAStockPeriod()
        Dim page As New PageSession()

        ' The period value is split into its leading month digits and its last four digits. So "3"
        ' followed by ThisYear sets DRPmonth to 3 and DRPyear to ThisYear.
        page.Choose("DRPstockperiod", $"3{ThisYear}")
        Assert.Equal({"3", $"{ThisYear}"}, {page.Fields()("DRPmonth"), page.Fields()("DRPyear")})
        Assert.Equal({1}, page.ReportIDs())
        Assert.True(page.AddLinkRendered())
        Assert.Equal($"MonthlyInputEntry.aspx?M=3&Y={ThisYear}", page.AddLinkHref())
        ' Report 1 already covers March of this year, so the link is rendered with that month's
        ' href but stays hidden. December of last year has no input, so its link is shown.
        Assert.False(page.AddLinkShown())

        page.Choose("DRPstockperiod", $"12{LastYear}")
        Assert.Equal({"12", $"{LastYear}"}, {page.Fields()("DRPmonth"), page.Fields()("DRPyear")})
        Assert.Empty(page.ReportIDs())
        Assert.Equal($"MonthlyInputEntry.aspx?M=12&Y={LastYear}", page.AddLinkHref())
        Assert.True(page.AddLinkShown())

        page.Choose("DRPstockperiod", "0")
        Assert.Equal({1, 2, 3}, page.ReportIDs())
        Assert.False(page.AddLinkRendered())
    End Sub

    <Fact>
    Public Sub ChangeTheMonthOrTheYear()
        Dim page As New PageSession()

        ' Only the month filters here, so both Marches, reports 1 and 2, appear, and the href
        ' carries Y=0 for any year.
        page.Choose("DRPmonth", "3")
        Assert.Equal({1, 2}, page.ReportIDs())
        Assert.Equal("MonthlyInputEntry.aspx?M=3&Y=0", page.AddLinkHref())

        page.Choose("DRPyear", $"{LastYear}")
        Assert.Equal({2}, page.ReportIDs())
        Assert.Equal($"MonthlyInputEntry.aspx?M=3&Y={LastYear}", page.AddLinkHref())

        ' Month All with year LastYear lists last year's reports, 2 and 3.
        page.Choose("DRPmonth", "0")
        Assert.Equal({2, 3}, page.ReportIDs())
    End Sub

    <Fact>
    Public Sub SearchByReportID()
        Dim page As New PageSession()

        page.Click("btnRptrSearch", "2")
        Assert.Equal({2}, page.ReportIDs())

        page.Click("btnRptrSearch", "4")
        Assert.Empty(page.ReportIDs()) ' report 4 is hospital H002's
        Assert.False(page.AddLinkShown()) ' no report can be added for the month "All"

        page.Choose("DRPstockperiod", $"3{ThisYear}")
        page.Click("btnRptrSearch", "2")
        Assert.Empty(page.ReportIDs()) ' report 2 is of March last year
        Assert.False(page.AddLinkShown()) ' March this year has its input, report 1
    End Sub

    <Fact>
    Public Sub TheSearchBoxReadsTheLeadingNumberAndRefusesNoneOrZero()
        Dim page As New PageSession()

        ' "1abc" finds report 1, so the box is read up to its first non-digit. An empty box means
        ' no ID filter, while 0 is refused, in line with GetExistingMIs reading a reportID of 0 as
        ' any.
        page.Click("btnRptrSearch", "1abc")
        Assert.Equal({1}, page.ReportIDs())

        page.Click("btnRptrSearch", "")
        Assert.Equal({1, 2, 3}, page.ReportIDs())
        Assert.False(page.ShowsError("No valid Report ID entered"))

        page.Click("btnRptrSearch", "0")
        Assert.True(page.ShowsError("No valid Report ID entered"))
    End Sub

    <Fact>
    Public Sub ClearListsTheCurrentFilterAgain()
        Dim page As New PageSession()
        page.Choose("DRPmonth", "3")
        page.Click("btnRptrSearch", "2")

        ' Clear empties the box and lists again under the month still chosen. Both March reports
        ' return, even though only report 2 had been searched.
        page.Click("btnRptrClear", "2")

        Assert.Equal("", page.Fields()("txtReportID"))
        Assert.Equal({1, 2}, page.ReportIDs())
    End Sub

    <Fact>
    Public Sub LoadingFailsIsLoggedAndShown()
        ' Substring(2) drops the setting's first two characters, the part that MapPath in
        ' AddToLogFile resolves against the site root.
        Dim logFile = Path.Combine(Environment.GetEnvironmentVariable("SITE_ROOT"), Setting("LogFile").Substring(2))
        ' Keeping the starting length lets the test read only what this postback appends. A
        ' missing file counts as length 0.
        Dim logLength = If(File.Exists(logFile), New FileInfo(logFile).Length, 0)
        Dim page As New PageSession()

        ' The database is blocked only around this one postback. The Finally makes it reachable
        ' again even if the post throws, so the tests that follow can connect.
        AllowConnections(False)
        Try
            page.Click("btnRptrSearch")
        Finally
            AllowConnections(True)
        End Try

        Assert.True(page.ShowsError("Unable to load Monthly Inputs"))
        ' The new text holds the notes that the page passes to AddToLogFile along with the
        ' exception.
        Dim entry = File.ReadAllText(logFile).Substring(logLength)
        Assert.Contains("Method : fillExistingMIs", entry)
        Assert.Contains("Exception Path : /BloodBank/MonthlyInputView.aspx", entry)
    End Sub

    <Fact>
    Public Sub InTheBrowser()
        ' Chromium and chromedriver are taken from /usr/bin. The flags run Chromium headless and
        ' switch off background networking, component updates and sync.
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run",
                             "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Using service = ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"),
              driver As New ChromeDriver(service, options)
            Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(30))
            ' A partial postback replaces the elements, so stale references and alerts that have
            ' not appeared yet are retried until the 30 seconds run out.
            wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException), GetType(NoAlertPresentException))
            ' The table counts as enhanced only with exactly one search box and one pager in its
            ' wrapper. This check also fails if the enhancement is applied twice.
            Dim isDataTable = Function() driver.FindElements(By.CssSelector("#tblMIs_wrapper .dt-search input")).Count = 1 AndAlso
                                         driver.FindElements(By.CssSelector("#tblMIs_wrapper .dt-paging")).Count = 1
            ' This waits for the script that rewrites the href. That script's arrival shows the
            ' partial response has been applied before the other checks run.
            Dim addLinkFollows = Function(month As Integer, year As Integer) wait.Until(
                Function(d) d.FindElement(By.Id("btnAdd")).GetAttribute("href").EndsWith($"M={month}&Y={year}"))

            driver.Navigate().GoToUrl(PageSession.Url)
            Assert.True(wait.Until(Function(d) isDataTable()))

            ' Each choice is a partial (UpdatePanel) postback that renders the table again.
            driver.FindElement(By.CssSelector($"#DRPstockperiod option[value='12{LastYear}']")).Click()
            addLinkFollows(12, LastYear)
            Assert.True(isDataTable())
            Assert.True(driver.FindElement(By.Id("btnAdd")).Displayed)

            driver.FindElement(By.CssSelector($"#DRPstockperiod option[value='3{ThisYear}']")).Click()
            addLinkFollows(3, ThisYear)
            Assert.True(isDataTable())
            Assert.False(driver.FindElement(By.Id("btnAdd")).Displayed)

            driver.FindElement(By.Id("txtReportID")).SendKeys("abc")
            driver.FindElement(By.Id("btnRptrSearch")).Click()
            ' "abc" has no leading number, so it is refused with the same message as 0, shown here
            ' as a browser alert.
            Assert.Equal("Error: No valid Report ID entered", wait.Until(Function(d) d.SwitchTo().Alert()).Text.Trim())
        End Using
    End Sub

    Private Shared Function Setting(ByVal key As String) As String
        ' The XML axis searches every add element in web.config. First throws if no element has
        ' that key.
        Return WebConfig...<add>.First(Function(add) add.@key = key).@value
    End Function

    ''' <summary>Makes the page's database unreachable, closing its connections, or reachable again.</summary>
    Private Shared Sub AllowConnections(ByVal allowed As Boolean)
        ' It connects to the postgres database instead, so ending every bloodbank session cannot
        ' end this one. With pooling off, no pooled connection is left open.
        Dim builder As New NpgsqlConnectionStringBuilder(WebConfig...<add>.First(Function(add) add.@name = "BloodBank").@connectionString) With {
            .Database = "postgres", .Pooling = False}
        Using connection As New NpgsqlConnection(builder.ToString())
            connection.Open()
            ' New connections are blocked before existing ones are terminated, so the site cannot
            ' reconnect between the two steps. Allowing connections again needs only the ALTER.
            Dim sql = If(allowed, "ALTER DATABASE bloodbank ALLOW_CONNECTIONS true",
                         "ALTER DATABASE bloodbank ALLOW_CONNECTIONS false; " &
                         "SELECT pg_terminate_backend(pid) FROM pg_stat_activity WHERE datname = 'bloodbank'")
            Using command As New NpgsqlCommand(sql, connection)
                ' ExecuteNonQuery runs both statements, and the rows from the SELECT are
                ' discarded.
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class

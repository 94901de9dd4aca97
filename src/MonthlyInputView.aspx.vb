' The page lists existing monthly input records for the session's head office, filtered by month,
' year, stock period or report ID, and decides whether the add link is offered. On the first
' request Page_Load fills the dropdowns, loads the list, then applies the stock period selection,
' which copies its month and year into the other two dropdowns. Each filter change calls
' ReassignHref and then fillExistingMIs, and both register client script that shows or hides
' btnAdd. A value of 0 means "All" in all three dropdowns.
Imports System.Data
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Reflection
Imports System.Web

Partial Public Class BloodBank_MonthlyInputView
    Inherits System.Web.UI.Page

    Private _genFun As New GenFunction

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            fillMonthYear()
            fillExistingMIs()
            ' Calling the handler directly applies the stock period logic once. Since "All" (0)
            ' sits at index 0 and is selected by default, this sets month and year back to 0,
            ' overriding the current year set in fillMonthYear.
            DRPstockperiod_SelectedIndexChanged(Nothing, Nothing)
        End If
        ' This runs on every request. The server-side Visible flag removes btnAdd from the output
        ' while stock period is "All", whatever the client scripts do.
        If DRPstockperiod.SelectedIndex = 0 Then
            btnAdd.Visible = False
        Else
            btnAdd.Visible = True
        End If
    End Sub

    Public Sub fillMonthYear()

        Dim listItem As ListItem
        For mm = 1 To 12
            listItem = New ListItem()
            listItem.Text = MonthName(mm)
            listItem.Value = mm
            DRPmonth.Items.Add(listItem)
        Next

        listItem = New ListItem()
        listItem.Text = "All"
        listItem.Value = 0
        DRPmonth.Items.Insert(0, listItem)

        ' Steps downward from the current year to the previous one, giving two year entries.
        For yr = Now.Year To Now.Year - 1 Step -1
            listItem = New ListItem()
            listItem.Text = yr
            listItem.Value = yr
            DRPyear.Items.Add(listItem)
        Next

        listItem = New ListItem()
        listItem.Text = "All"
        listItem.Value = 0
        DRPyear.Items.Insert(0, listItem)

        DRPmonth.SelectedValue = 0
        DRPyear.SelectedValue = Now.Year

        Dim _bankBLL As New BloodBankBLL()
        ' StockMonthYear values are parsed in UpdateCurrespondingMonthYear as month digits
        ' followed by a four-digit year.
        Dim dtPeriods = _bankBLL.GetStockPeriod(Trim(Session("HoCode")))
        DRPstockperiod.Items.Clear()
        If dtPeriods.Rows.Count > 0 Then
            DRPstockperiod.DataSource = dtPeriods
            DRPstockperiod.DataTextField = "StockMonthName"
            DRPstockperiod.DataValueField = "StockMonthYear"
            DRPstockperiod.DataBind()
        End If

        listItem = New ListItem()
        listItem.Text = "All"
        listItem.Value = 0
        DRPstockperiod.Items.Insert(0, listItem)

        ReassignHref(True)

    End Sub

    'here is the href reassignment
    Public Sub ReassignHref(Optional firstload As Boolean = False)
        ' Points the add link at the entry page with the selected month and year as the M and Y
        ' query values.
        _genFun.RunScript(Me, "$('#btnAdd').attr('href','MonthlyInputEntry.aspx?M=" & DRPmonth.SelectedValue & "&Y=" & DRPyear.SelectedValue & "');", True)

        'Check existing Month/Year
        Dim bankBLL As New BloodBankBLL
        Dim intCnt = bankBLL.CheckMIexist(DRPmonth.SelectedValue, DRPyear.SelectedValue, Trim(Session("HoCode")))

        ' Adding is refused when a record already exists for the month/year or when month is
        ' "All". On first load the month is also forced back to "All".
        If intCnt > 0 OrElse DRPmonth.SelectedValue = 0 Then
            _genFun.RunScript(Me, "$('#btnAdd').css('display','none');", True)
            If firstload = True Then
                DRPmonth.SelectedValue = 0
            End If
        Else
            _genFun.RunScript(Me, "$('#btnAdd').css('display','block');", True)
        End If

    End Sub

    Protected Sub DRPmonth_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DRPmonth.SelectedIndexChanged
        ReassignHref()
        fillExistingMIs()
    End Sub

    Protected Sub DRPyear_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DRPyear.SelectedIndexChanged
        ReassignHref()
        fillExistingMIs()
    End Sub

    Public Sub fillExistingMIs(Optional ByVal reportID As Integer = 0)

        Try
            Dim _bankBLL As New BloodBankBLL
            ' reportID stays 0 unless a report ID search supplies a positive number.
            Dim dtReports = _bankBLL.GetExistingMIs(DRPmonth.SelectedValue, DRPyear.SelectedValue, reportID, Trim(Session("HoCode")))
            If dtReports.Rows.Count > 0 Then
                rptMIs.DataSource = dtReports
                rptMIs.DataBind()
                LBLnodata.Visible = False
                _genFun.RunScript(Me, "$('#btnAdd').hide();", True)

            Else
                ' Binding an empty table clears rows left over from a previous filter so the
                ' repeater shows nothing.
                rptMIs.DataSource = (New DataTable)
                rptMIs.DataBind()
                ' With no rows listed, this repeats the existence check from ReassignHref so both
                ' methods agree on btnAdd.
                If DRPmonth.SelectedValue = 0 OrElse _bankBLL.CheckMIexist(DRPmonth.SelectedValue, DRPyear.SelectedValue, Trim(Session("HoCode"))) > 0 Then
                    _genFun.RunScript(Me, "$('#btnAdd').hide();", True)
                Else
                    _genFun.RunScript(Me, "$('#btnAdd').show();", True)
                End If

            End If
            ' SetDatatable is only requested on postbacks, after the repeater has been rebound.
            If IsPostBack Then
                _genFun.RunScript(Me, "SetDatatable();", True)
            End If


        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & _
                                    " , Exception: " & ex.Message & _
                                    " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Unable to load Monthly Inputs ');", True)
        End Try


    End Sub

    Protected Sub btnRptrSearch_Click(sender As Object, e As EventArgs) Handles btnRptrSearch.Click
        Try
            If Len(Trim(txtReportID.Value)) > 0 Then
                ' Val yields 0 for non-numeric text such as "abc", so that input reaches the
                ' throw. The catch then shows the invalid report ID message.
                If Val(Trim(txtReportID.Value)) > 0 Then
                    fillExistingMIs(Val(Trim(txtReportID.Value)))
                Else
                    'no such data
                    Throw New Exception("No valid Data")
                End If

            Else
                fillExistingMIs()
            End If
        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Error','No valid Report ID entered ');", True)
        End Try
    End Sub

    Protected Sub btnRptrClear_Click(sender As Object, e As EventArgs) Handles btnRptrClear.Click
        ' Clearing the box before reloading keeps later filter changes from being taken as a
        ' report search.
        txtReportID.Value = ""
        fillExistingMIs()
    End Sub


    ''Get corresponding month year from stock period and assign it to DropDownLIsts
    Public Sub UpdateCurrespondingMonthYear()
        ' Example: "32024" gives year "2024" (last four characters) and month "3" (the rest), and
        ' "122024" gives month "12". "All" (0) resets both dropdowns to 0.
        If DRPstockperiod.SelectedValue = 0 Then
            DRPyear.SelectedValue = 0
            DRPmonth.SelectedValue = 0
        Else
            DRPyear.SelectedValue = Microsoft.VisualBasic.Right(DRPstockperiod.SelectedValue, 4)
            DRPmonth.SelectedValue = Microsoft.VisualBasic.Mid(DRPstockperiod.SelectedValue, 1, Microsoft.VisualBasic.Len(DRPstockperiod.SelectedValue) - 4)
        End If
    End Sub

    Protected Sub DRPstockperiod_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DRPstockperiod.SelectedIndexChanged
        ''get corresponding month year from stock period and assing it to DropDownLIsts
        UpdateCurrespondingMonthYear()

        ' Month and year must be updated first, because both calls read DRPmonth and DRPyear.
        ReassignHref()
        fillExistingMIs()
    End Sub
End Class

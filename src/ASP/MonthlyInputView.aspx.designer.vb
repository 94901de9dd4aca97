Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class bloodbank_monthlyinputview_aspx
        Inherits Global.BloodBank_MonthlyInputView
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/BloodBank/MonthlyInputView.aspx"
            If (bloodbank_monthlyinputview_aspx.__initialized = False) Then
                bloodbank_monthlyinputview_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies() As String
                ReDim dependencies(1)
                dependencies(0) = "~/BloodBank/MonthlyInputView.aspx"
                dependencies(1) = "~/BloodBank/MonthlyInputView.aspx.vb"
                bloodbank_monthlyinputview_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                bloodbank_monthlyinputview_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim __ctrl As HtmlTitle
            __ctrl = New HtmlTitle()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Blood Bank :: Monthly Input View"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As HtmlLink
            __ctrl = New HtmlLink()
            __ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As HtmlHead
            __ctrl = New HtmlHead("head")
            Dim __ctrl1 As HtmlTitle = Me.__BuildControl__control3()
            Dim __ctrl2, __ctrl3, __ctrl4, __ctrl5 As HtmlLink
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl2)
            __ctrl3 = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 437, True))
            __ctrl5 = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(437, 16954, True))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivPatientTitle() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl
            __ctrl = New HtmlGenericControl("div")
            Me.divPatientTitle = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            __ctrl.ID = "divPatientTitle"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Monthly Inputs List" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager
            __ctrl = New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLBLstockperiod() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl
            __ctrl = New HtmlGenericControl("label")
            Me.LBLstockperiod = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "LBLstockperiod"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Stock Period"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDRPstockperiod() As DropDownList
            Dim __ctrl As DropDownList
            __ctrl = New DropDownList()
            Me.DRPstockperiod = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.AutoPostBack = True
            __ctrl.ID = "DRPstockperiod"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLBLmonth() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl
            __ctrl = New HtmlGenericControl("label")
            Me.LBLmonth = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "LBLmonth"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Month"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDRPmonth() As DropDownList
            Dim __ctrl As DropDownList
            __ctrl = New DropDownList()
            Me.DRPmonth = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.AutoPostBack = True
            __ctrl.ID = "DRPmonth"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLBLyear() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl
            __ctrl = New HtmlGenericControl("label")
            Me.LBLyear = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "LBLyear"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Year"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDRPyear() As DropDownList
            Dim __ctrl As DropDownList
            __ctrl = New DropDownList()
            Me.DRPyear = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.AutoPostBack = True
            __ctrl.ID = "DRPyear"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnAdd() As HtmlAnchor
            Dim __ctrl As HtmlAnchor
            __ctrl = New HtmlAnchor()
            Me.btnAdd = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.HRef = "MonthlyInputEntry.aspx"
            __ctrl.ID = "btnAdd"
            __ctrl.Title = "Click to add new monthly input"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-decoration: none;" & vbCrLf & "                            color: black; margin-top: -3px; margin-left: 5px; float: right;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Add New Monthly" & vbCrLf & "                            Input"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtReportID() As HtmlInputText
            Dim __ctrl As HtmlInputText
            __ctrl = New HtmlInputText()
            Me.txtReportID = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 10%;")
            __ctrl.MaxLength = 30
            __ctrl.ID = "txtReportID"
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Report ID")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRptrSearch() As Button
            Dim __ctrl As Button
            __ctrl = New Button()
            Me.btnRptrSearch = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "cursor: pointer; margin-right: 18px; margin-top: -3px;")
            __ctrl.ID = "btnRptrSearch"
            __ctrl.CssClass = "NewButton"
            __ctrl.TabIndex = CType(21, Short)
            __ctrl.Text = "Search"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRptrClear() As Button
            Dim __ctrl As Button
            __ctrl = New Button()
            Me.btnRptrClear = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "cursor: pointer; margin-top: -3px; margin-left: -15px; width: 6%;")
            __ctrl.ID = "btnRptrClear"
            __ctrl.CssClass = "NewButton"
            __ctrl.TabIndex = CType(22, Short)
            __ctrl.Text = "Clear"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivSearch() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl
            __ctrl = New HtmlGenericControl("div")
            Me.divSearch = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divSearch"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%; float: left;" & vbCrLf & "                                                    margin-top: -10px; margin-left: -10px; margin-bottom: 12px; background-color: rgb(240, 235, 231);" & vbCrLf & "                                                    border-radius: 0px 0px 0px 0px;")
            Dim __ctrl1 As HtmlInputText
            Dim __ctrl2, __ctrl3 As Button
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    <label style=""color: #000; font-weight: normal;"" for=""DRPbagStatus"">" & vbCrLf & "                                                        Report ID</label>" & vbCrLf & "                                                    "))
            __ctrl1 = Me.__BuildControltxtReportID()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            __ctrl2 = Me.__BuildControlbtnRptrSearch()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            __ctrl3 = Me.__BuildControlbtnRptrClear()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17391, 2141, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(3, 2)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                            <tr class=""TableData"" style=""height: 30px; cursor: pointer;"">" & vbCrLf & "                                                                <td align=""center"">" & vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td align=""left"">" & vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(2, vbCrLf & "                                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control11
            Return __ctrl
        End Function

        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("USC_NAME"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidUser"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control12
            Return __ctrl
        End Function

        Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("US_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidReportID"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return __ctrl
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("CMN_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td align=""left"">" & vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control14
            Return __ctrl
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(New Global.GenFunction().GetDateString(CDate(Container.DataItem("CMD_DATE")), "dd/MM/yyyy"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidReportCreatedDate"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return __ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("CMD_DATE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl
            __ctrl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                                </td>" & vbCrLf & "                                                                <td align=""left"">" & vbCrLf & "                                                                    ")
            __ctrl.SetStaticString(1, vbCrLf & "                                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control16
            Return __ctrl
        End Function

        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(MonthName(CInt(Container.DataItem("CMN_MONTH")), False) & ", " & Container.DataItem("CMN_YEAR"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidReportMonth"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return __ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("CMN_MONTH"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden
            __ctrl = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidReportYear"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control18
            Return __ctrl
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
            dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("CMN_YEAR"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control11()
            Dim __ctrl2, __ctrl3 As HtmlInputHidden
            Dim __ctrl4 As DataBoundLiteralControl
            Dim __ctrl5 As HtmlInputHidden
            Dim __ctrl6 As DataBoundLiteralControl
            Dim __ctrl7, __ctrl8 As HtmlInputHidden
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            __ctrl3 = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl4)
            __ctrl5 = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__ctrl5)
            __ctrl6 = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(__ctrl6)
            __ctrl7 = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            __ctrl8 = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19532, 1454, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </tbody> </table>" & vbCrLf & "                                                        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptMIs() As Repeater
            Dim __ctrl As Repeater
            __ctrl = New Repeater()
            Me.rptMIs = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19))
            __ctrl.ID = "rptMIs"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLBLnodata() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            Me.LBLnodata = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Visible = False
            __ctrl.Text = "No Monthly Input Exists"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "font-weight: bold;")
            __ctrl.ID = "LBLnodata"
            __ctrl.ForeColor = System.Drawing.Color.Red
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(25.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(20.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(47.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As BoundField
            Dim __ctrl As BoundField
            __ctrl = New BoundField()
            __ctrl.DataField = "SlNo"
            __ctrl.HeaderText = "Sl#"
            __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As BoundField
            Dim __ctrl As BoundField
            __ctrl = New BoundField()
            __ctrl.DataField = "BagNo"
            __ctrl.HeaderText = "Bag No"
            __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As BoundField
            Dim __ctrl As BoundField
            __ctrl = New BoundField()
            __ctrl.DataField = "ComponentName"
            __ctrl.HeaderText = "Component Name"
            __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As BoundField
            Dim __ctrl As BoundField
            __ctrl = New BoundField()
            __ctrl.DataField = "StockedDate"
            __ctrl.HeaderText = "Stock Date"
            __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As BoundField
            Dim __ctrl As BoundField
            __ctrl = New BoundField()
            __ctrl.DataField = "ExpiryDate"
            __ctrl.HeaderText = "Expiry Date"
            __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As BoundField
            Dim __ctrl As BoundField
            __ctrl = New BoundField()
            __ctrl.DataField = "BagStatus"
            __ctrl.HeaderText = "Bag Status"
            __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As DataControlFieldCollection)
            Dim __ctrl1 As BoundField = Me.__BuildControl__control24()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As BoundField = Me.__BuildControl__control25()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As BoundField = Me.__BuildControl__control26()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As BoundField = Me.__BuildControl__control27()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As BoundField = Me.__BuildControl__control28()
            __ctrl.Add(__ctrl5)
            Dim __ctrl6 As BoundField = Me.__BuildControl__control29()
            __ctrl.Add(__ctrl6)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdBagStatus() As GridView
            Dim __ctrl As GridView
            __ctrl = New GridView()
            Me.grdBagStatus = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "grdBagStatus"
            __ctrl.CssClass = "CommonTable dataTable grdPatient"
            __ctrl.BorderStyle = BorderStyle.None
            __ctrl.CellSpacing = 0
            __ctrl.CellPadding = 4
            __ctrl.AllowPaging = False
            __ctrl.AutoGenerateColumns = False
            __ctrl.PageSize = 10
            __ctrl.GridLines = GridLines.None
            __ctrl.Width = New Unit(100.0, UnitType.Percentage)
            Me.__BuildControl__control20(__ctrl.RowStyle)
            Me.__BuildControl__control21(__ctrl.AlternatingRowStyle)
            Me.__BuildControl__control22(__ctrl.HeaderStyle)
            Me.__BuildControl__control23(__ctrl.Columns)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim __ctrl1 As HtmlGenericControl
            Dim __ctrl2 As Label
            Dim __ctrl3 As GridView
            Dim __ctrl4 As DropDownList
            Dim __ctrl5 As HtmlGenericControl
            Dim __ctrl6 As DropDownList
            Dim __ctrl7 As HtmlGenericControl
            Dim __ctrl8 As DropDownList
            Dim __ctrl9 As HtmlAnchor
            Dim __ctrl10 As HtmlGenericControl
            Dim __ctrl11 As Repeater
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""tabs_container"">" & vbCrLf & "                    <div style=""float: right; color: Navy; margin-top: 5px;"">" & vbCrLf & "                        "))
            __ctrl1 = Me.__BuildControlLBLstockperiod()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            __ctrl4 = Me.__BuildControlDRPstockperiod()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span style=""display:none;"">" & vbCrLf & "                            "))
            __ctrl5 = Me.__BuildControlLBLmonth()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            __ctrl6 = Me.__BuildControlDRPmonth()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            __ctrl7 = Me.__BuildControlLBLyear()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            __ctrl8 = Me.__BuildControlDRPyear()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </span>"))
            __ctrl9 = Me.__BuildControlbtnAdd()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20986, 1072, True))
            __ctrl10 = Me.__BuildControldivSearch()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22058, 389, True))
            __ctrl11 = Me.__BuildControlrptMIs()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22447, 334, True))
            __ctrl2 = Me.__BuildControlLBLnodata()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22781, 347, True))
            __ctrl3 = Me.__BuildControlgrdBagStatus()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23128, 601, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUPDpanel() As UpdatePanel
            Dim __ctrl As UpdatePanel
            __ctrl = New UpdatePanel()
            Me.UPDpanel = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            __ctrl.ID = "UPDpanel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As HtmlForm
            __ctrl = New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __ctrl1 As ScriptManager
            Dim __ctrl2 As UpdatePanel
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            __ctrl1 = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23729, 325, True))
            __ctrl2 = Me.__BuildControlUPDpanel()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "            </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As bloodbank_monthlyinputview_aspx)
            Me.InitializeCulture()
            Dim __ctrl1 As HtmlHead
            Dim __ctrl2 As HtmlGenericControl
            Dim __ctrl3 As HtmlForm
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            __ctrl1 = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24054, 458, True))
            __ctrl2 = Me.__BuildControldivPatientTitle()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            __ctrl3 = Me.__BuildControlform1()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(bloodbank_monthlyinputview_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(bloodbank_monthlyinputview_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -782398860
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

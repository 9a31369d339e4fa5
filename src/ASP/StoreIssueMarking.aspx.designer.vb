Option Explicit On


Namespace ASP
Public Class indent_storeissuemarking_aspx
    Inherits Global.Indent_StoreIssueMarking

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Indent/StoreIssueMarking.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Indent/StoreIssueMarking.aspx"
            dependencies(1) = "~/Indent/StoreIssueMarking.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlTitle
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTitle()
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../css/EMRStyle.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../css/EMRPatientRecord.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../css/NSStyle.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlLink()
        __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlHead("head")
        Me.Head1 = __ctrl
        __ctrl.ID = "Head1"
        Dim titleControl As System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control2()
        Dim link1 As System.Web.UI.HtmlControls.HtmlLink
        Dim link2 As System.Web.UI.HtmlControls.HtmlLink
        Dim link3 As System.Web.UI.HtmlControls.HtmlLink
        Dim link4 As System.Web.UI.HtmlControls.HtmlLink
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(titleControl)
        link1 = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(link1)
        link2 = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(link2)
        link3 = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(link3)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 349, True))
        link4 = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(link4)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(349, 10899, True))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
        Dim __ctrl As New System.Web.UI.ScriptManager()
        Me.ScriptManager1 = __ctrl
        __ctrl.ID = "ScriptManager1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As System.Web.UI.UpdateProgress
        Dim __ctrl As New System.Web.UI.UpdateProgress()
        Me.divLoadMessage = __ctrl
        __ctrl.ProgressTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
        __ctrl.ID = "divLoadMessage"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11248, 1875, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(3, 2)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                        <tr onclick=""PopupDetails(this);"">" & vbCrLf & "                            <td style=""width: 3%; text-align:left;"">" & vbCrLf & "                            " & vbCrLf & "                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 5%;text-align:left;"">" & vbCrLf & "                                ")
        __ctrl.SetStaticString(2, vbCrLf & "                                ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control11
        Return __ctrl
    End Function

    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("IssueNo"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hidReqNo"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control12
        Return __ctrl
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("ReqNo"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(8, 7)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 10%; text-align:left;"">" & vbCrLf & "                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 15%;text-align:left;"">" & vbCrLf & "                                ")
        __ctrl.SetStaticString(2, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""text-align:left; width: 100px; max-width: 100px; word-break: break-word;" & vbCrLf & "                                overflow: hidden; text-overflow: ellipsis;"" title='")
        __ctrl.SetStaticString(3, "'>" & vbCrLf & "                                ")
        __ctrl.SetStaticString(4, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 15%; text-align:left;"">" & vbCrLf & "                                ")
        __ctrl.SetStaticString(5, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 20%; text-align:left;"">" & vbCrLf & "                                ")
        __ctrl.SetStaticString(6, vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 20%; text-align:left;"">" & vbCrLf & "                                ")
        __ctrl.SetStaticString(7, vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control13
        Return __ctrl
    End Function

    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("IssueDate"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("SR_NO"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("Clinic"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("Clinic"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("psc_desc"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, System.Convert.ToString(Container.DataItem("IssuedBy"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(6, System.Convert.ToString(Container.DataItem("ReceivedBy"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
        Dim rowStart As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control11()
        Dim reqNoField As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim rowEnd As System.Web.UI.DataBoundLiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(rowStart)
        reqNoField = Me.__BuildControl__control12()
        __parser.AddParsedSubObject(reqNoField)
        rowEnd = Me.__BuildControl__control13()
        __parser.AddParsedSubObject(rowEnd)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRptItemDetails() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As New System.Web.UI.WebControls.Repeater()
        Me.RptItemDetails = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
        __ctrl.ID = "RptItemDetails"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDiv_Table_Detl() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.Div_Table_Detl = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Div_Table_Detl"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding:5px; display: none; width: 100%; height: 100%;" & vbCrLf & "                    overflow: hidden;")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    <iframe id=""LoadChild"" style=""width: 100%; height: 100%; overflow: hidden; border: none;"">" & vbCrLf & "                    </iframe>" & vbCrLf & "                "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBtnSave() As System.Web.UI.WebControls.Button
        Dim __ctrl As New System.Web.UI.WebControls.Button()
        Me.BtnSave = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "BtnSave"
        __ctrl.Text = " Save "
        __ctrl.CssClass = "NewButton"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 5px;" & vbCrLf & "                        height: 37px; width: 100px; display: none;")
        __ctrl.TabIndex = 4
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddenLabel() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hiddenLabel = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "hiddenLabel"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
        Dim repeater As System.Web.UI.WebControls.Repeater
        Dim detailDiv As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim saveButton As System.Web.UI.WebControls.Button
        Dim hiddenField As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "         " & vbCrLf & "          " & vbCrLf & "                "))
        repeater = Me.__BuildControlRptItemDetails()
        __parser.AddParsedSubObject(repeater)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "               " & vbCrLf & "              " & vbCrLf & "            " & vbCrLf & "                "))
        detailDiv = Me.__BuildControlDiv_Table_Detl()
        __parser.AddParsedSubObject(detailDiv)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13123, 392, True))
        saveButton = Me.__BuildControlBtnSave()
        __parser.AddParsedSubObject(saveButton)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        hiddenField = Me.__BuildControlhiddenLabel()
        __parser.AddParsedSubObject(hiddenField)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim __ctrl As New System.Web.UI.UpdatePanel()
        Me.UpdatePanel1 = __ctrl
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
        __ctrl.ID = "UpdatePanel1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlForm()
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim scriptManager As System.Web.UI.ScriptManager
        Dim progress As System.Web.UI.UpdateProgress
        Dim panel As System.Web.UI.UpdatePanel
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        scriptManager = Me.__BuildControlScriptManager1()
        __parser.AddParsedSubObject(scriptManager)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "   " & vbCrLf & "        "))
        progress = Me.__BuildControldivLoadMessage()
        __parser.AddParsedSubObject(progress)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13515, 855, True))
        panel = Me.__BuildControlUpdatePanel1()
        __parser.AddParsedSubObject(panel)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As indent_storeissuemarking_aspx)
        Me.InitializeCulture()
        Dim head As System.Web.UI.HtmlControls.HtmlHead
        Dim form As System.Web.UI.HtmlControls.HtmlForm
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = Me.__BuildControlHead1()
        __parser.AddParsedSubObject(head)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        form = Me.__BuildControlform1()
        __parser.AddParsedSubObject(form)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -766635003
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Shows an outlet's store issue records in a repeater. Page_Load checks the session and, on the
' first request only, uses the Module query value to choose the outlet code. That code is stored
' in Session("IndentOutletCode"). FillRepeater then reads that session key, asks IndentBLL for the
' marking data and binds it. The save button re-runs FillRepeater, so the list is queried and
' rebound again.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI.WebControls.Expressions
Public Class Indent_StoreIssueMarking
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents ScriptManager1 As System.Web.UI.ScriptManager
    Protected WithEvents divLoadMessage As System.Web.UI.UpdateProgress
    Protected WithEvents RptItemDetails As System.Web.UI.WebControls.Repeater
    Protected WithEvents Div_Table_Detl As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BtnSave As System.Web.UI.WebControls.Button
    Protected WithEvents hiddenLabel As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents UpdatePanel1 As System.Web.UI.UpdatePanel
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm
    Dim objIndentBll As New IndentBLL
    Dim _settingsBLL As New SettingsBLL
    Dim l_dt As New DataTable
    Dim Ou_code As String
    Dim _genfun As New GenFunction
    ''' <summary>
    ''' Holds the table bound to RptItemDetails. Like the other fields, it is created fresh for each
    ''' request because the page object is rebuilt per request.
    ''' </summary>
    Private _DtList As New DataTable

    ''' <summary>
    ''' Builds a jQuery script for #divMessage. An empty message hides the div. Any other text is
    ''' shown and, unless bAutoHide is False, fades out after a 4000 ms delay.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim _Script As String

        If sMessage = "" Then
            _Script = "$('#divMessage').html('').hide();"
        Else
            _Script = "$('#divMessage').html('" & sMessage & "');" _
                & "$('#divMessage').show();"
            If bAutoHide Then
                _Script = _Script & "$('#divMessage').delay(4000).fadeOut('slow');"
            End If
        End If

        ' The key joins a seconds timestamp with a random number, so two registrations in one
        ' request are unlikely to share a key and be dropped as duplicates.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), _Script, True)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genfun.CheckSession()
        If Not IsPostBack Then

            If Len(Request("Calfrom")) > 0 Then
                If Request("Calfrom") = "TH" Then
                    _genfun.RunScript(Me, "$('#spHead').text('Item Issue Marking ');", True)
                End If
            End If

            ' Module "CD" and "PB" pick different session values as the outlet code. Any other
            ' value, or none, leaves IndentOutletCode as an earlier request set it.
            If Len(Request("Module")) > 0 Then
                If Request("Module") = "CD" Then
                    _genfun.RunScript(Me, "$('#spHead').text('Store Issue Marking ');", True)

                    Session("IndentOutletCode") = Session("OutletCode")
                    Session("HoName") = Session("HoCode")
                    ' The outlet lookup runs only when the trimmed outlet code is non-empty.
                    If Len(Trim(Session("OutletCode"))) > 0 Then
                        Dim Dt_dts As New DataTable
                        Dim objDialysisBll As New DialysisBLL
                        Dt_dts = objDialysisBll.GetOutlets(Trim(Session("OutletCode")), "")
                        ' Only the first row's OUC_DESC is used. With zero rows, IndentOutletName
                        ' keeps its previous value.
                        If Dt_dts.Rows.Count > 0 Then
                            Session("IndentOutletName") = Trim(Dt_dts.Rows(0)("OUC_DESC"))
                        End If
                    End If
                End If
            End If

            If Len(Request("Module")) > 0 Then

                If Request("Module") = "PB" Then
                    _genfun.RunScript(Me, "$('#spHead').text('Store Issue Marking ');", True)

                    Session("IndentOutletCode") = Session("PHCode")
                    Session("HoName") = Session("HoCode")
                End If
            End If
            ' Only on the first load; a postback keeps the list from view state until BtnSave_Click reads it again.
            FillRepeater()
        End If
    End Sub
    Private Sub FillRepeater()
        Try
            Dim sOutletCode As String = ""

            ' The outlet code comes from session, not from the request, so it depends on Page_Load
            ' having set it in this or an earlier request.
            sOutletCode = Session("IndentOutletCode")
            _DtList.Columns.Add("SlNo")
            _DtList.Columns.Add("IssueNo")
            _DtList.Columns.Add("ReqNo")
            _DtList.Columns.Add("IssueDate")
            _DtList.Columns.Add("IssuedBy")
            _DtList.Columns.Add("ReceivedBy")
            _DtList.Columns.Add("SicMark")
            _DtList.Columns.Add("OuCode")
            _DtList.Columns.Add("Clinic")
            _DtList.Columns.Add("Store")

            _DtList = New IndentBLL().GetMasterDataForSRMarking(sOutletCode, "")
            RptItemDetails.DataSource = _DtList
            RptItemDetails.DataBind()
        Catch ex As Exception
            ' The error is logged with the method name and raw URL and is not rethrown. The
            ' repeater then keeps whatever it last showed.
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    Protected Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Clear removes rows only. FillRepeater then queries and rebinds, so the list shows
        ' current data after the click.
        _DtList.Clear()
        FillRepeater()
    End Sub
End Class

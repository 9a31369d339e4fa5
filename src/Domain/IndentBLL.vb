Namespace Cylaza.Mediware.CAS.Domain
    Public Class IndentBLL
        ' The store issues sent to an outlet, newest first; a non-empty sIssueNo narrows them to that issue.
        Public Function GetMasterDataForSRMarking(ByVal sOutletCode As String, ByVal sIssueNo As String) As DataTable
            Return GetDataTable("SELECT i.issue_no AS ""IssueNo"", i.req_no AS ""ReqNo"", to_char(i.issue_date, 'DD/MM/YYYY') AS ""IssueDate""," &
                " i.sr_no AS ""SR_NO"", o.ouc_desc AS ""Clinic"", s.psc_desc, i.issued_by AS ""IssuedBy"", i.received_by AS ""ReceivedBy""" &
                " FROM store_issue i JOIN outlet o ON o.ouc_code = i.ouc_code JOIN store s ON s.psc_code = i.psc_code" &
                " WHERE i.ouc_code = @p0 AND (@p1 = '' OR i.issue_no = @p1) ORDER BY i.issue_date DESC, i.issue_no DESC",
                sOutletCode & "", sIssueNo)
        End Function
    End Class
End Namespace

Namespace Cylaza.Mediware.CAS.Domain
    Public Class DialysisBLL
        ' The outlet with that code; a non-empty sOutletDesc narrows it to that name.
        Public Function GetOutlets(ByVal sOutletCode As String, ByVal sOutletDesc As String) As DataTable
            Return GetDataTable("SELECT ouc_code, ouc_desc AS ""OUC_DESC"" FROM outlet WHERE ouc_code = @p0 AND (@p1 = '' OR ouc_desc = @p1)",
                sOutletCode, sOutletDesc)
        End Function
    End Class
End Namespace

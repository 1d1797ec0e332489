Public Class frmError

    ' SVC.gShowError fills txtPopisChyby with the full report and shows the form with
    ' ShowDialog; btnOK (also the Enter and Esc button) closes it. The same text is then
    ' appended to ErrorReport.eml by the caller.

End Class

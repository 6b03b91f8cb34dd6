' Reads a CSV file into a DataTable through FileHelpers, using the AuthenticationLOG record
' layout, and shows any failure in a message box.
Imports DevExpress.XtraEditors
Imports FileHelpers
Imports DevExpress.XtraEditors.XtraMessageBox
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class TA01
    Inherits System.Windows.Forms.Form

    Private Sub LoadCSV(ByVal CSVFile As String, ByRef DT As DataTable)
        Try
            Dim engine As New FileHelperEngine(GetType(AuthenticationLOG))
            ' DT is ByRef, so the caller's variable gets the new table; if reading fails, it keeps
            ' its previous value.
            DT = engine.ReadFileAsDT(CSVFile)
        Catch ex As Exception
            ' The error is not rethrown, so the caller cannot tell that loading failed.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class

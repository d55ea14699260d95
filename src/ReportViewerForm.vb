' Loads a Stimulsoft report file named by the caller, fills its variables and data from the open
' listing form when the option is "Federal", then either prints it or shows it in the embedded
' viewer. The constructor only stores its arguments, and all report work runs in the Load handler.
Imports Stimulsoft.Report

Public Class ReportViewerForm
    Dim sds As New DataSet
    Dim rzrz As New DataAccess3

    Dim _reportName As String
    Dim _rptfile As String = ""
    Dim _option As String = ""
    Dim _isPrint As Boolean = False

    Public _userTag As String = ""
    Public CentruCost As Double = 0

    Public Sub New(ByVal rptfile As String, ByVal ds As DataSet, ByVal option_ As String, _
                    Optional ByVal isPrint As Boolean = False)

        InitializeComponent()

        _rptfile = rptfile
        sds = ds
        _option = option_
        _isPrint = isPrint
    End Sub
    Private Sub ReportViewerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A blank or whitespace-only file name leaves the viewer empty.
        If _rptfile.Trim = "" Then Exit Sub
        Dim ds As New DataSet

        rzrz.FillDataSet("dbo.utl_GetCompany_byPID " & CStr(AppSettings.BranchNo), ds)

        Dim dsSch As StiReport = New StiReport
        ' Drops the last nine characters of the startup path, so "C:\App\bin\Debug" becomes
        ' "C:\App\" before the Reports folder is appended.
        Dim reportfilename As String = Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "/Reports/Belsatra/" & _rptfile

        dsSch.Load(reportfilename)
        ' Variables are set through the compiled report's indexer, so Compile must come first.
        dsSch.Compile()

        If _option = "Federal" Then
            dsSch("VariableDate") = My.Forms.ListingForm.bqzf.Text
            dsSch("VariableMonth") = Trim(My.Forms.ListingForm.bqzg.Text)
            ' The first grid row feeds three variables and the last row feeds the next three; Val
            ' turns non-numeric text into 0.
            dsSch("VariableFia") = Val(My.Forms.ListingForm.SessionInfo.Rows(0).Cells("Column_1").Value)
            dsSch("VariableAtmn") = Val(My.Forms.ListingForm.SessionInfo.Rows(0).Cells("Column_1").Value)
            dsSch("VariableCdfv") = Val(My.Forms.ListingForm.SessionInfo.Rows(0).Cells("Column_1").Value)
            dsSch("VariableFija") = Val(My.Forms.ListingForm.SessionInfo.Rows(My.Forms.ListingForm.SessionInfo.Rows.Count - 1).Cells("Column_1").Value)
            dsSch("VariableTa") = Val(My.Forms.ListingForm.SessionInfo.Rows(My.Forms.ListingForm.SessionInfo.Rows.Count - 1).Cells("Column_1").Value)
            dsSch("VariableFjat") = My.Forms.ListingForm.SessionInfo.Rows(My.Forms.ListingForm.SessionInfo.Rows.Count - 1).Cells("Column_1").Value
            dsSch("VariableSubdiv") = AppSettings.ReportCompName

            ' A value of 7 gives "07".
            dsSch("VariableNr") = My.Forms.ListingForm.bqzd.Value.ToString("00")
            dsSch("VariableData") = My.Forms.ListingForm.bqzc.Value.ToString("dd / MM / yyyy")

            ' Binds the caller's "SFis" table under the name SqlFile.
            dsSch.RegData("SqlFile", sds.Tables("SFis"))
        End If

        If _isPrint Then
            ' True shows the print dialog instead of rendering into the viewer.
            dsSch.Print(True)
        Else
            dsSch.Render(False)
            dsSch.Dictionary.Synchronize()
            Viewer2.Report = dsSch
            Viewer2.Refresh()
        End If

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class

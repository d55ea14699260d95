Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient

Public Class DateLookupForm
    Dim MyDS As DataSet = New DataSet
    Dim myBL As DataAccess3 = New DataAccess3
    Dim MyTable As String

    ''' <summary>
    ''' Binds the lookup to the first table that FillDataTable places in MyDS for the given text;
    ''' that table needs Cust_Name and Cust_ID columns, because display, value and the captioned
    ''' column are fixed to those names.
    ''' </summary>
    Public Sub LoadLookUp(ByVal e As DevExpress.XtraEditors.LookUpEdit, ByVal TblName As String, ByVal ColumnCaption As String)
        Dim MyDS As DataSet = New DataSet
        MyTable = TblName
        myBL.FillDataTable(MyTable, MyDS)

        e.Properties.DataSource = MyDS.Tables(0)
        e.Properties.DisplayMember = "Cust_Name"
        e.Properties.ValueMember = "Cust_ID"
        e.Properties.PopulateColumns()
        e.Properties.Columns("Cust_Name").Caption = ColumnCaption
        e.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Runs on form load: sets today's date, loads the buyer list, preselects its first row and
    ''' copies two values from AppSession into the form.
    ''' </summary>
    Public Sub LoadDefaults()
        _dateEdit.EditValue = Date.Now
        LoadLookUp(_lookUpEdit, "Select Cust_ID, Cust_Name From Cust", "Buyer")
        _lookUpEdit.ItemIndex = 0
        _hiddenValueLabel.Text = My.Forms.AppSession.Row.Text
        _codeTextBox.Text = My.Forms.AppSession.CodeHeader.Text
    End Sub

    Private Sub ReportCr_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadDefaults()
    End Sub

    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs)
        ' Val returns 0 for empty or non-numeric text, so a missing row value stops here.
        If Val(_hiddenValueLabel.Text) = 0 Then
            MsgBox("Maaf: Tabel Masih Kosong, Periksa Kembali Data Anda !! ", MsgBoxStyle.Information)
        Else
            ' Apostrophes in the buyer text are doubled, so O'Neil becomes O''Neil, and
            ' CStr(Val(...)) normalizes the row value, so " 12abc" becomes "12".
            MyTable = "" & _lookUpEdit.Text.Replace("'", "''") & "" & Format(_dateEdit.EditValue, AppSettings.DateFormat) & "" & CStr(Val(_hiddenValueLabel.Text))
            myBL.ExecuteQuery(MyTable)
            ' AppSession reloads and refills its grid with the default filter before this form
            ' closes.
            My.Forms.AppSession.ReloadData()
            My.Forms.AppSession.FillGrid(AppSettings.DefaultFilter, 0)
            Me.Close()
        End If
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub leItemName_Enter(sender As Object, e As System.EventArgs)
        _lookUpEdit.ShowPopup()
    End Sub

    Private Sub ReportCr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Character 13 (Enter) is turned into a Tab press, so Enter moves focus to the next
        ' control.
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub

End Class

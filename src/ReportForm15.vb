Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared

Public Class ReportForm15
    ''' <summary>
    ''' dt holds the rows returned for the grid by both BuildReportRows and PrintReport, and dt1
    ''' holds the category list; both are created once with the form and cleared before each refill,
    ''' so old rows never mix with new ones.
    ''' </summary>
    Dim dt, dt1 As New DataSet
    Dim dk As New DataAccess3
    ''' <summary>
    ''' Scratch text for every query the form sends; each step overwrites it just before the call
    ''' that uses it.
    ''' </summary>
    Dim s As String
    Dim s1 As String
    ''' <summary>
    ''' Set once in the Load handler and used as the leading part of the SGST and CGST queries, so
    ''' the Load handler must run before either report routine.
    ''' </summary>
    Dim str As String = ""
    ''' <summary>
    ''' The report document currently shown in the viewer, kept so the next ViewButton click can
    ''' close and dispose it once a new one has replaced it.
    ''' </summary>
    Private LastReport As ReportDocument

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler ExportButton.Click, AddressOf ExportButton_Click
    End Sub

    ''' <summary>
    ''' Fills the category combo from the company table; clearing dt1 first keeps a second call from
    ''' appending a duplicate copy of every company.
    ''' </summary>
    Public Sub LoadCategories()
        dt1.Clear()
        s = "select a.Company_Code,a.Company_Name,'All' Group_Code,'All' as Group_Name from Stage_Company_Code a (Nolock)"
        dk.Fill_Ds(s, dt1)
        ' The combo shows Company_Name but its SelectedValue is Company_Code, which is what both
        ' report routines pass on to their queries.
        CategoryCombo.DataSource = dt1.Tables(0).DefaultView
        CategoryCombo.DisplayMember = "Company_Name"
        CategoryCombo.ValueMember = "Company_Code"
    End Sub

    ''' <summary>
    ''' Refills the grid from the outstanding-details procedure, fetches four tax figures per row,
    ''' nets them into Bank_Id or Conunt_No, and appends a totals row as the last grid row.
    ''' </summary>
    Public Sub BuildReportRows()

        Me.ReportGrid.Rows.Clear()
        dt.Clear()
        ' Passes the company code, the selected category value and the trimmed search text; single
        ' quotes in the search text are doubled so they cannot end the SQL literal early.
        s = "exec Stage_Bill_Wise_Outstanding_Details '" & pn.Company_Code & "','" & Me.CategoryCombo.SelectedValue & "','" & Replace(Trim(Me.SearchTextBox.Text), "'", "''") & "'"
        dk.Fill_Ds(s, dt)

        ' The grid was just cleared, so row xo of the grid lines up with row xo of the result
        ' table.
        For xo As Integer = 0 To dt.Tables(0).Rows.Count - 1
            Me.ReportGrid.Rows.Add()
            Me.ReportGrid.Rows(xo).Cells("sno").Value = dt.Tables(0).Rows(xo).Item("SNO")
            Me.ReportGrid.Rows(xo).Cells("Company_Code").Value = dt.Tables(0).Rows(xo).Item("Company_Code")
            Me.ReportGrid.Rows(xo).Cells("Customer_Code").Value = dt.Tables(0).Rows(xo).Item("Customer_Code")
            Me.ReportGrid.Rows(xo).Cells("Customer_Name").Value = dt.Tables(0).Rows(xo).Item("Customer_Name")
            ' The NO_TRIPS column holds the DocSno value, which later serves as the key for every
            ' per-row tax query.
            Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value = dt.Tables(0).Rows(xo).Item("DocSno")
            Me.ReportGrid.Rows(xo).Cells("Amount").Value = dt.Tables(0).Rows(xo).Item("Amount")
        Next

        Dim jk1 As Integer = Me.ReportGrid.Rows.Count - 1
        Dim Total_SGST As Double = 0
        Dim Total_CGST As Double = 0
        Dim Total_IGST As Double = 0
        Dim Total_Service_Tax As Double = 0
        Dim Total_Bank_Id As Double = 0
        Dim Total_Conunt_No As Double = 0

        ' jk1 is fixed before the loop, so the totals row added after it is never itself
        ' processed.
        For xo As Integer = 0 To jk1
            s = "" & str & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & ""
            ' Val turns a non-numeric result into 0, and Format keeps two decimals, so each tax
            ' cell holds text such as "12.50".
            Me.ReportGrid.Rows(xo).Cells("SGST").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            s = "" & str & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & ""
            Me.ReportGrid.Rows(xo).Cells("CGST").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            ' Assigning the Format string back to a Double rounds each running total to two
            ' decimals at every step, not only at the end.
            Total_SGST = Format(Total_SGST + Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value), "0.00")
            Total_CGST = Format(Total_CGST + Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value), "0.00")
            s = "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
            Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            s = "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
            Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            Total_IGST = Format(Total_IGST + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value), "0.00")
            Total_Service_Tax = Format(Total_Service_Tax + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value), "0.00")
            ' The three tests below compare the same two sums, SGST+IGST and CGST+Service Tax, so
            ' exactly one of them applies. Example: SGST 12.50 and IGST 3.00 give 15.50, CGST 5.00
            ' and Service Tax 4.00 give 9.00, so Bank_Id becomes 6.50 and Conunt_No 0.00.
            If Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) > Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) Then
                Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value = Format(Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) - (Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value)), "0.00")
                Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value = "0.00"
            End If
            ' The mirror case: with the sums above swapped, Bank_Id is 0.00 and Conunt_No takes
            ' the 6.50 difference.
            If Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) > Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) Then
                Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value = "0.00"
                Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value = Format(Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) - (Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value)), "0.00")
            End If
            ' Equal sums leave nothing to carry, so both columns are zero.
            If Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) = Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) Then
                Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value = "0.00"
                Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value = "0.00"
            End If
            Total_Bank_Id = Format(Total_Bank_Id + Val(Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value), "0.00")
            Total_Conunt_No = Format(Total_Conunt_No + Val(Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value), "0.00")
            ' Repainting on each pass lets the user watch the rows fill while the per-row queries
            ' run.
            Me.ReportGrid.Refresh()
        Next
        ' The totals row holds only the tax and difference columns; its identifying cells stay
        ' empty.
        Me.ReportGrid.Rows.Add()
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Bank_Id").Value = Format(Total_Bank_Id, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Conunt_No").Value = Format(Total_Conunt_No, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("IGST_AMOUNT").Value = Format(Total_IGST, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Service_Tax_Amount").Value = Format(Total_Service_Tax, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("SGST").Value = Format(Total_SGST, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("CGST").Value = Format(Total_CGST, "0.00")
    End Sub

    ''' <summary>
    ''' Runs when CancelButton is clicked: refills the grid from the service-wise procedure with
    ''' optional mode filters, computes the same tax netting as BuildReportRows, then adds CH_NO,
    ''' Interest and a per-row total in Rece_Date.
    ''' </summary>
    Public Sub PrintReport()
        Me.ReportGrid.Rows.Clear()
        dt.Clear()
        ' This local hides the field of the same name, so the filter starts empty on every call.
        Dim s1 As String = ""
        ' Both checks are evaluated because Or does not short-circuit; the mode filter is added
        ' only when an item is selected and the combo text is not blank.
        If Not (Me.CategoryCombo.SelectedIndex = -1 Or Trim(Me.CategoryCombo.Text) = "") Then
            s1 = s1 & " and a.GC_Mode='" & Me.CategoryCombo.SelectedValue & "'"
        End If
        ' For category value 11 a second gc_mode clause comes from the group-by combo, whose
        ' quotes are doubled the same way as the search text.
        If Me.CategoryCombo.SelectedValue = 11 AndAlso Me.cmb_Amound_Group_By.Text <> "" Then
            s1 = s1 & " and a.gc_mode='" & Replace(Me.cmb_Amound_Group_By.Text, "'", "''") & "'"
        End If

        ' s1 is appended after the procedure's two quoted arguments, so any filter text lands at
        ' the end of the exec statement.
        s = "exec SS_WORKING_BALANCE_SHEET_OUTSTANDING_SERVICE_WISE '" & pn.Company_Code & "','" & Replace(Trim(Me.SearchTextBox.Text), "'", "''") & "'" & s1 & ""
        dk.Fill_Ds(s, dt)

        For xo As Integer = 0 To dt.Tables(0).Rows.Count - 1
            Me.ReportGrid.Rows.Add()
            ' Rows.Count - 1 always addresses the row just added, which stays correct even if the
            ' grid holds a row the loop did not add.
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("sno").Value = dt.Tables(0).Rows(xo).Item("sno")
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Company_Code").Value = dt.Tables(0).Rows(xo).Item("Company_Code")
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Customer_Code").Value = dt.Tables(0).Rows(xo).Item("Customer_Code")
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Customer_Name").Value = dt.Tables(0).Rows(xo).Item("Customer_Name")
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("NO_TRIPS").Value = dt.Tables(0).Rows(xo).Item("DocSno")
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Amount").Value = dt.Tables(0).Rows(xo).Item("Amount")
            Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Chg_Back").Value = dt.Tables(0).Rows(xo).Item("Chg_Back")
        Next

        Dim jk1 As Integer = Me.ReportGrid.Rows.Count - 1
        Dim Total_SGST As Double = 0
        Dim Total_CGST As Double = 0
        Dim Total_IGST As Double = 0
        Dim Total_Service_Tax As Double = 0
        Dim Total_Bank_Id As Double = 0
        Dim Total_Conunt_No As Double = 0
        Dim Total_CH_NO As Double = 0
        Dim Total_CH_Date As Double = 0
        Dim Total_Rece_Date As Double = 0

        For xo As Integer = 0 To jk1
            s = "" & str & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & ""
            Me.ReportGrid.Rows(xo).Cells("SGST").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            s = "" & str & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & ""
            Me.ReportGrid.Rows(xo).Cells("CGST").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            Total_SGST = Format(Total_SGST + Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value), "0.00")
            Total_CGST = Format(Total_CGST + Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value), "0.00")
            ' The Company_Code cell decides how IGST and Service Tax are gathered; it is compared
            ' late-bound as an Object against the numbers 6 and 11.
            Dim Bill_Type As Object = Me.ReportGrid.Rows(xo).Cells("Company_Code").Value
            If Bill_Type = 6 OrElse Bill_Type = 11 Then
                ' For codes 6 and 11 each figure is fetched twice with pn.TRANSPORT_CODE in front,
                ' and the second result is added onto the first.
                s = "" & pn.TRANSPORT_CODE & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
                Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
                s = "" & pn.TRANSPORT_CODE & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
                Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
                s = "" & pn.TRANSPORT_CODE & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
                ' The sum is stored as a Double without Format, so a first value of 100.00 plus a
                ' second of 25.50 shows as 125.5 rather than 125.50.
                Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value = Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) + CDbl(Format(Val(dk.Get_Scalar(s)), "0.00"))
                s = "" & pn.TRANSPORT_CODE & "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
                Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value = Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) + CDbl(Format(Val(dk.Get_Scalar(s)), "0.00"))
            Else
                s = "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
                Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
                s = "" & Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value & "" & Format(Me.FromDatePicker.Value, pn.Date_Format) & "" & Format(Me.dtp_To_Date.Value, pn.Date_Format) & ""
                Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value = Format(Val(dk.Get_Scalar(s)), "0.00")
            End If
            Total_IGST = Format(Total_IGST + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value), "0.00")
            Total_Service_Tax = Format(Total_Service_Tax + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value), "0.00")
            ' Same netting as in BuildReportRows: exactly one of these three tests sets Bank_Id
            ' and Conunt_No for the row.
            If Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) > Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) Then
                Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value = Format(Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) - (Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value)), "0.00")
                Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value = "0.00"
            End If
            If Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) > Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) Then
                Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value = "0.00"
                Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value = Format(Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) - (Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value)), "0.00")
            End If
            If Val(Me.ReportGrid.Rows(xo).Cells("SGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("IGST_AMOUNT").Value) = Val(Me.ReportGrid.Rows(xo).Cells("CGST").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Service_Tax_Amount").Value) Then
                Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value = "0.00"
                Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value = "0.00"
            End If
            Total_Bank_Id = Format(Total_Bank_Id + Val(Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value), "0.00")
            Total_Conunt_No = Format(Total_Conunt_No + Val(Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value), "0.00")
            ' Reset for each row, so one row's total never carries into the next.
            Dim Row_Total As Double = 0
            If Me.ReportGrid.Rows(xo).Cells("Customer_Name").Value.ToString.Contains("") Then
                Dim ds As New DataSet
                s = "" & Format(Me.FromDatePicker.Value, "dd-MMM-yyyy") & "" & Format(Me.dtp_To_Date.Value, "dd-MMM-yyyy") & "" & Val(Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value) & ""
                dk.Fill_Ds(s, ds)
                ' Each pass overwrites the same cell, so only the last returned row's value
                ' remains; an empty result leaves CH_NO as it was.
                For k As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Me.ReportGrid.Rows(xo).Cells("CH_NO").Value = Format(ds.Tables(0).Rows(k).Item(""), "0.00")
                Next
                ' Taking both blocks for a row with CH_NO 10, Conunt_No 0 and Bank_Id 6.50, this
                ' gives 10 + 0 - 6.50 = 3.50.
                Row_Total = Format(Row_Total + Val(Me.ReportGrid.Rows(xo).Cells("CH_NO").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value) - Val(Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value), "0.00")
            End If
            If Me.ReportGrid.Rows(xo).Cells("Customer_Name").Value.ToString.Contains("") Then
                Dim ds1 As New DataSet
                s = "" & Format(Me.FromDatePicker.Value, "dd-MMM-yyyy") & "" & Format(Me.dtp_To_Date.Value, "dd-MMM-yyyy") & "" & Val(Me.ReportGrid.Rows(xo).Cells("NO_TRIPS").Value) & ""
                dk.Fill_Ds(s, ds1)
                For k As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                    ' As with CH_NO, only the last returned row's value is kept in Interest.
                    Me.ReportGrid.Rows(xo).Cells("Interest").Value = Format(ds1.Tables(0).Rows(k).Item(""), "0.00")
                Next
                ' A positive Bank_Id adds Interest and otherwise subtracts it. Continuing the
                ' example with Interest 2: 3.50 + 6.50 + 0 + 10 + 2 = 22.00, so Rece_Date shows
                ' 22.00.
                If Val(Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value) > 0 Then
                    Row_Total = Format(Row_Total + Val(Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value) + Val(Me.ReportGrid.Rows(xo).Cells("CH_NO").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Interest").Value), "0.00")
                Else
                    Row_Total = Format(Row_Total + Val(Me.ReportGrid.Rows(xo).Cells("Bank_Id").Value) + Val(Me.ReportGrid.Rows(xo).Cells("Conunt_No").Value) + Val(Me.ReportGrid.Rows(xo).Cells("CH_NO").Value) - Val(Me.ReportGrid.Rows(xo).Cells("Interest").Value), "0.00")
                End If
            End If
            Me.ReportGrid.Rows(xo).Cells("Rece_Date").Value = Format(Row_Total, "0.00")
            Total_CH_NO = Format(Total_CH_NO + Val(Me.ReportGrid.Rows(xo).Cells("CH_NO").Value), "0.00")
            Total_CH_Date = Format(Total_CH_Date + Val(Me.ReportGrid.Rows(xo).Cells("CH_Date").Value), "0.00")
            Total_Rece_Date = Format(Total_Rece_Date + Val(Me.ReportGrid.Rows(xo).Cells("Rece_Date").Value), "0.00")
            Me.ReportGrid.Refresh()
        Next
        ' The totals row is added after the loop, so it is never included in its own sums.
        Me.ReportGrid.Rows.Add()
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Bank_Id").Value = Format(Total_Bank_Id, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Conunt_No").Value = Format(Total_Conunt_No, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("IGST_AMOUNT").Value = Format(Total_IGST, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Service_Tax_Amount").Value = Format(Total_Service_Tax, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("SGST").Value = Format(Total_SGST, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("CGST").Value = Format(Total_CGST, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("CH_NO").Value = Format(Total_CH_NO, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("CH_Date").Value = Format(Total_CH_Date, "0.00")
        Me.ReportGrid.Rows(Me.ReportGrid.Rows.Count - 1).Cells("Rece_Date").Value = Format(Total_Rece_Date, "0.00")
    End Sub

    ''' <summary>
    ''' Prepares the form: selects the first status, loads categories and sets str, which both
    ''' report routines need before they run.
    ''' </summary>
    Private Sub Stage_Outstanding_FormatLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StatusCombo.SelectedIndex = 0
        LoadCategories()
        ' The row is picked by the selected index of the role control on SessionInfo, so that
        ' control must already hold a selection when this form loads.
        str = pn.Company_List.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex).Item("")
        ' The start date is formatted with one pattern and parsed back by CDate, so the pattern
        ' must give text that CDate can read.
        Me.FromDatePicker.Value = CDate(Format(pn.Start_Date, pn.Start_Date_Format))
    End Sub

    ''' <summary>
    ''' Serves both combos; sender is used late-bound as an Object, which needs Option Strict Off.
    ''' On entry the list drops down and, if nothing is chosen yet, the first item is selected.
    ''' </summary>
    Private Sub CategoryCombo_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles CategoryCombo.Enter, StatusCombo.Enter
        sender.DroppedDown = True
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        ' The Cancel button rebuilds the grid through PrintReport; it does not close the form.
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' Copies the grid into a typed dataset, loads the report file, sets its From_Date parameter
    ''' and shows it in the ReportConfig form's viewer.
    ''' </summary>
    Private Sub ViewButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewButton.Click

        Dim dni As New TypedDataSet

        ' Stops at Rows.Count - 2, leaving out the last grid row, where both fill routines write
        ' their totals.
        For ssn As Integer = 0 To Me.ReportGrid.Rows.Count - 2
            ' The new dataset's table starts empty, so the row just added sits at index ssn.
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows.Add()
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("sno") = Me.ReportGrid.Rows(ssn).Cells("sno").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Company_Code") = Me.ReportGrid.Rows(ssn).Cells("Company_Code").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Customer_Code") = Me.ReportGrid.Rows(ssn).Cells("Customer_Code").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Customer_Name") = Me.ReportGrid.Rows(ssn).Cells("Customer_Name").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("NO_TRIPS") = Me.ReportGrid.Rows(ssn).Cells("NO_TRIPS").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Amount") = Me.ReportGrid.Rows(ssn).Cells("Amount").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("SGST") = Me.ReportGrid.Rows(ssn).Cells("SGST").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("CGST") = Me.ReportGrid.Rows(ssn).Cells("CGST").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("IGST_AMOUNT") = Me.ReportGrid.Rows(ssn).Cells("IGST_AMOUNT").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Service_Tax_Amount") = Me.ReportGrid.Rows(ssn).Cells("Service_Tax_Amount").Value
            ' Interest is always sent as 0, and CH_NO, Chg_Back and Rece_Date are not copied, so
            ' the printed report does not use the grid values for those columns.
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Interest") = 0
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Bank_Id") = Me.ReportGrid.Rows(ssn).Cells("Bank_Id").Value
            dni.Tables("Stage_Bill_Wise_Outstanding_Details").Rows(ssn).Item("Conunt_No") = Me.ReportGrid.Rows(ssn).Cells("Conunt_No").Value
        Next

        Dim Report As New ReportDocument
        ' Drops the last nine characters of the startup path before adding the Reports folder; for
        ' a startup path ending in "\bin\Debug" that removes "bin\Debug" and keeps the trailing
        ' backslash.
        Report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\TransportManagement.Stage_Bill_Wise_Outstanding_Report.rpt")
        Report.SetDataSource(dni)

        Dim currentParameterValues As New ParameterValues
        Dim currentParameterDiscreteValue As New ParameterDiscreteValue

        currentParameterDiscreteValue.Value = Me.FromDatePicker.Value
        Dim parameterFieldDefinition As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("From_Date")
        currentParameterValues = parameterFieldDefinition.CurrentValues
        ' Clearing first leaves exactly one current value, the chosen From date, instead of adding
        ' it to any saved ones.
        currentParameterValues.Clear()
        currentParameterValues.Add(currentParameterDiscreteValue)
        parameterFieldDefinition.ApplyCurrentValues(currentParameterValues)

        ' The viewer is switched to the new report before the old one is closed and disposed, so
        ' it never holds a disposed document.
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = Report
        If LastReport IsNot Nothing Then
            LastReport.Close()
            LastReport.Dispose()
        End If
        LastReport = Report
        ' Refresh makes the viewer render the new source before the form is shown.
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    Private Sub ExportButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The Export button only rebuilds the grid through BuildReportRows; it writes no file.
        BuildReportRows()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only these two category texts react; each sets pn.Selected_Company and opens AppSession as
    ''' an MDI child of SessionInfo, and any other category ignores the double-click.
    ''' </summary>
    Private Sub ReportGrid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles ReportGrid.CellDoubleClick
        Select Case Me.CategoryCombo.Text
            Case "RALNOFEN"
                pn.Selected_Company = "RALNOFEN01"
                My.Forms.AppSession.MdiParent = My.Forms.SessionInfo
                My.Forms.AppSession.Show()
                My.Forms.AppSession.Activate()
            Case "FENBETRO"
                pn.Selected_Company = "FENBETRO01"
                My.Forms.AppSession.MdiParent = My.Forms.SessionInfo
                My.Forms.AppSession.Show()
                My.Forms.AppSession.Activate()
        End Select

    End Sub

    ''' <summary>
    ''' The group-by combo is shown only for the CUSTOMER category; PrintReport reads its text when
    ''' the category value is 11.
    ''' </summary>
    Private Sub CategoryCombo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CategoryCombo.Validating
        If Me.CategoryCombo.Text = "CUSTOMER" Then
            Me.lbl_Amount_Group_By.Visible = True
            Me.cmb_Amound_Group_By.Visible = True
            ' Selecting the first entry and moving focus gives the shown combo a value before the
            ' user continues.
            Me.cmb_Amound_Group_By.SelectedIndex = 0
            Me.cmb_Amound_Group_By.Focus()
        Else
            Me.lbl_Amount_Group_By.Visible = False
            Me.cmb_Amound_Group_By.Visible = False
        End If

    End Sub
End Class

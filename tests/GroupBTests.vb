' The group B screens against the SQL Server stand-in (db/B_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupBTests

    ' Runs a SQL text with its values as parameters @p0, @p1, ...
    Private Shared Sub Exec(sql As String, ParamArray values As Object())
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            db.AddParameter("@p" & i, SqlDataType.NVarChar, values(i), ParamDirection.Input, True)
        Next
        db.ExecuteCommand()
    End Sub

    Private Shared Function Query(sql As String) As DataTable
        Dim data As New DataSet
        Call New DataAccess3().FillDataSet(sql, data)
        Return data.Tables(0)
    End Function

    Private Shared Function Open(Of T As Form)(screen As T) As T
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    ' Answers each message box the action shows with answer.
    Private Shared Sub Answering(answer As DialogResult, action As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       box.DialogResult = answer
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

    ' DocumentEntryForm in its reimburse mode, opened on the transaction its caller's list holds.
    Private Shared Function OpenReimburse(recordId As Integer, summaryId As Integer) As DocumentEntryForm
        For Each table In {"tbsid", "tbhead", "trheader", "trdetail", "tbbukti"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO tbsid (Csid, Kode, Nama, Jenis) VALUES (1, N'K1', N'Kas', N'Umum')")
        Exec("INSERT INTO tbhead (Chead, Nama, Uraian) VALUES (1, N'H1', N'Head one')")
        Exec("INSERT INTO trheader (aid, aref, Nama, NoTr, Tgl, Colj1, Ket, TotalBayar, PphBayar, PpnBayar) VALUES (@p0, @p1, N'Budi', N'TR-7', @p2, N'ADV1', N'note', 1000, 50, 110)", recordId, summaryId, #3/1/2024#)
        Exec("INSERT INTO trdetail (aidh, NoBukti, Colu3, Cole3, Coly4, Coly2, Colv1, Colv5, Colv6) VALUES (@p0, N'B1', 1, 5, 10, 3, 2, N'K1', N'H1')", recordId)
        Exec("INSERT INTO trdetail (aidh, NoBukti, Colu3, Cole3, Coly4, Coly2, Colv1, Colv5, Colv6) VALUES (@p0, N'B2', 1, 7, 20, 4, 6, N'K1', N'H1')", recordId)
        AppSettings.bvwh = "FORM REIMBURSE"
        AppSettings.bvxi = "1"
        My.Forms.PrimaryRoutes.angs.Text = CStr(recordId)
        My.Forms.PrimaryRoutes.anbz.Text = CStr(summaryId)
        Return Open(New DocumentEntryForm)
    End Function

    <Fact>
    Public Sub DocumentEntryForm_LoadsTheChosenTransactionAndSavesItsLinesAndTotals()
        Dim screen = OpenReimburse(7, 3)
        Assert.Equal("Budi", screen.HeaderNameTextBox.Text)
        Assert.Equal("1000", screen.PaymentAmountTextBox.Text)
        Assert.Equal(3, screen.Dgb_View.RowCount)
        Assert.Equal("B2", screen.Dgb_View.GetRowCellValue(1, "Coln1"))

        screen.Dgb_View.SetRowCellValue(0, "Colt1", "checked")
        screen.BtSave.PerformClick()

        Assert.Equal("checked", Query("SELECT Colt1 FROM trdetail WHERE NoBukti = 'B1'").Rows(0)(0))
        Assert.Equal(2, Query("SELECT COUNT(*) FROM trdetail").Rows(0)(0))
        Dim header = Query("SELECT TotalDpp, TotalPph, TotalPpn, TotalPotong, abayar, aref FROM trheader WHERE aid = 7").Rows(0)
        Assert.Equal(12.0, CDbl(header("TotalDpp")))
        Assert.Equal(30.0, CDbl(header("TotalPph")))
        Assert.Equal(7.0, CDbl(header("TotalPpn")))
        Assert.Equal(8.0, CDbl(header("TotalPotong")))
        Assert.Equal(1000.0, CDbl(header("abayar")))
        Assert.Equal(3, CInt(header("aref")))
        Assert.Equal("", AppSettings.bvwh)
    End Sub

    <Fact>
    Public Sub DocumentEntryForm_RefusesToSaveWithoutADate()
        Dim screen = OpenReimburse(8, 4)
        screen.DocumentDateEdit.EditValue = Nothing
        Answering(DialogResult.OK, Sub() screen.BtSave.PerformClick())
        Assert.False(screen.IsDisposed)
        Assert.Equal(0.0, CDbl(Query("SELECT abayar FROM trheader WHERE aid = 8").Rows(0)(0)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DateLookupForm_ListsTheBuyersAndTakesTheWorkOrderOfTheSession()
        Exec("DELETE FROM Cust")
        Exec("INSERT INTO Cust (Cust_ID, Cust_Name) VALUES (1, N'PT Maju'), (2, N'CV Jaya')")
        My.Forms.AppSession.Row.Text = "12"
        My.Forms.AppSession.CodeHeader.Text = "SPK-12"
        Dim screen = Open(New DateLookupForm)
        Assert.Equal(2, CType(screen._lookUpEdit.Properties.DataSource, DataTable).Rows.Count)
        Assert.Equal("PT Maju", screen._lookUpEdit.Text)
        Assert.Equal("SPK-12", screen._codeTextBox.Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DataEntryForm6_TotalsTheDocumentAmountsLessTheAdjustment()
        Dim screen As New DataEntryForm6
        screen.CategoryBox.Text = "7"
        screen.FilterBox.Text = "1.5"
        screen.UpdatedBox.Text = "3"
        screen.AmountBox2.Text = "100"
        Assert.Equal(108.5, CDbl(screen.CreatedBox.Text))
        Assert.Equal(105.5, CDbl(screen.OwnerBox.Text))
        screen.Dispose()
    End Sub

End Class

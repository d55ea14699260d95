' Screens against the SQL Server stand-in (db/B_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupBTests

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
        AppSettings.DocumentEntryMode = "FORM REIMBURSE"
        AppSettings.EntryUserId = "1"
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
        Assert.Equal("", AppSettings.DocumentEntryMode)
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
    Public Sub DocumentEntryForm_RecomputesTheLineWhenACellIsEdited()
        Dim screen = OpenReimburse(9, 5)
        Dim view = screen.Dgb_View
        view.SetRowCellValue(0, "Colv2", 500)
        view.SetRowCellValue(0, "Cola2", 120)
        view.SetRowCellValue(0, "Colz4", 0.1)
        ' The user types 30 into the line's Colw4 (price a kg) cell and presses Enter.
        view.FocusedRowHandle = 0
        view.FocusedColumn = view.Columns("Colw4")
        view.ShowEditor()
        view.ActiveEditor.EditValue = 30
        Raise(view.ActiveEditor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(380.0, CDbl(view.GetRowCellValue(0, "Colx2")))
        Assert.Equal(38.0, CDbl(view.GetRowCellValue(0, "Colv1")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DocumentEntryForm_AttachesAProofFileOncePerTransaction()
        Dim folder = NewFile("proofs")
        IO.Directory.CreateDirectory(folder)
        Dim proof = IO.Path.Combine(folder, "nota.txt")
        IO.File.WriteAllText(proof, "receipt")
        AppSettings.ProofFileFolder = folder
        Dim screen = OpenReimburse(10, 6)
        ' Before a proof is stored, the view-proof button says there is none.
        Assert.Equal({"Bukti belum ada"}, Answering(DialogResult.OK, Sub() screen.BtCariBukti.PerformClick()))
        ' The user names the file in the open dialog and confirms the message that follows.
        Answering(DialogResult.OK, Sub() ChoosingFile(proof, Sub() screen.BtBrowsBukti.PerformClick()))
        Dim row = Query("SELECT ajenis, apath, anama, aket FROM tbbukti WHERE aid = 10").Rows(0)
        Assert.Equal("nota.txt", row("anama"))
        Assert.Equal("Bukti Budi / TR-7", row("aket"))
        Assert.Equal("receipt", IO.File.ReadAllText(CStr(row("apath"))))
        ' A second proof of the same kind is refused.
        Answering(DialogResult.OK, Sub() screen.BtBrowsBukti.PerformClick())
        Assert.Equal(1, CInt(Query("SELECT COUNT(*) FROM tbbukti WHERE aid = 10").Rows(0)(0)))
        screen.Close()
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub EntryEditorForm_ListsTheCompanysCustomersOnOpen()
        For Each table In {"tbl_Company", "tbl_SL"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO tbl_Company (cmp_ID, cmp_Abbr_TH, cmp_Active) VALUES (1, N'HQ', '1'), (2, N'BR', '1')")
        Exec("INSERT INTO tbl_SL (SLID, SLName, Tel, Product, cmp_ID) VALUES (1, N'PT Maju', N'021', N'Semen', 1), (2, N'CV Jaya', N'022', N'Besi', 2)")
        AppSettings.cmp = "1"
        Dim screen = Open(New EntryEditorForm)
        Assert.Equal(1, screen.GridView.RowCount)
        Assert.Equal("PT Maju", screen.GridView.GetRowCellValue(0, "SLName"))
        Assert.False(screen.GridView.Columns("Product").Visible)
        Assert.Equal("HQ", screen.cmbOwner.Text)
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

End Class

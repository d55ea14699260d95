' Writes a report page header to an open file number with PrintLine. A page number of 0 means the
' first page: the header is printed directly. Any other value first closes the previous page with
' a rule line and a form feed, then prints the same header. The header holds the company name, a
' value from DetailGrid's current row, the date range and the page number. Because pageNumber is
' passed ByVal, the increment is never seen by the caller, which must keep its own count.
Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    Public Sub WriteReport(ByVal fileNumber As Integer, ByVal pageNumber As Integer)

        If pageNumber = 0 Then

            ' With an input of 0 the printed page number becomes 1.
            pageNumber += 1

            PrintLine(fileNumber, New Object() {ChrW(18)})
            PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), LeftText(AppSettings.CompanyName, 80))})
            PrintLine(fileNumber, New Object() {ConcatObjects(Spaces(5), GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "")))})
            PrintLine(fileNumber, New Object() {ChrW(15)})
            ' The end date is placed before the start date, and the page number shown is the
            ' incremented value.
            PrintLine(fileNumber, New Object() {JoinThree(Spaces(5), AppSettings.AlignText(ConcatFour("", DateToString(GetPickerValue(EndDatePicker)), "", DateToString(GetPickerValue(StartDatePicker))), 50, False), AppSettings.AlignText(ConcatText("", IntToString(pageNumber)), 70, True))})
            PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), RepeatText(131, ""))})
            PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), "")})
            PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), RepeatText(131, ""))})
            ' Returning here skips the form feed, so nothing precedes the first header.
            Return

        End If

        PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), RepeatText(131, ""))})
        ' ChrW(12) is the ASCII form feed, so each later header starts on a fresh page.
        PrintLine(fileNumber, New Object() {ChrW(12)})

        ' For example, an input of 2 prints page 3 in this header.
        pageNumber += 1

        PrintLine(fileNumber, New Object() {ChrW(18)})
        PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), LeftText(AppSettings.CompanyName, 80))})
        PrintLine(fileNumber, New Object() {ConcatObjects(Spaces(5), GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "")))})
        PrintLine(fileNumber, New Object() {ChrW(15)})
        PrintLine(fileNumber, New Object() {JoinThree(Spaces(5), AppSettings.AlignText(ConcatFour("", DateToString(GetPickerValue(EndDatePicker)), "", DateToString(GetPickerValue(StartDatePicker))), 50, False), AppSettings.AlignText(ConcatText("", IntToString(pageNumber)), 70, True))})
        PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), RepeatText(131, ""))})
        PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), "")})
        PrintLine(fileNumber, New Object() {ConcatText(Spaces(5), RepeatText(131, ""))})

    End Sub
End Class

' Builds and saves an Excel report for the chosen license, optionally narrowed to one user, from
' the button handler below. The handler fills two worksheets from DataTables returned by the
' GenRepMiceUser, GenRepMiceLic, GenRepProcedures, GenRepSS and GenScoreSheet helpers. The mouse
' list has one row per mouse, followed by seven-column blocks for each procedure. The score sheet
' has one row per mouse, followed by one column per scoring timepoint. The user checkbox decides
' whether a Surgeon column leads the table, which shifts every later column by one through
' startingColumnProcs.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports ClosedXML.Excel

Partial Public Class mouselistmoderator
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub BtnGenerateReport_Click(sender As Object, e As EventArgs) Handles BtnGenerateReport.Click
        ' Both sheets share the same three-row title block in A1:D3. The score sheet adds a merged
        ' caption block in K1:O3 that explains the slash-separated score format written later.
        Dim wb = New XLWorkbook()
        Dim wsMl = wb.Worksheets.Add("Mouselist")
        Dim wsSS = wb.Worksheets.Add("Score sheet")
        Dim headerMl = wsMl.Range("A1:D3")
        Dim headerSS = wsSS.Range("A1:D3")
        Dim scoreSheetField = wsSS.Range("K1:O3")
        'generate Mouselist Header
        headerMl.Style.Border.OutsideBorder = XLBorderStyleValues.Thick
        headerMl.Style.Fill.BackgroundColor = XLColor.DarkGray
        headerMl.Style.Border.InsideBorder = XLBorderStyleValues.Thin
        headerMl.Style.Font.Bold = True
        'generate Scoresheet Header
        headerSS.Style.Border.OutsideBorder = XLBorderStyleValues.Thick
        headerSS.Style.Fill.BackgroundColor = XLColor.DarkGray
        headerSS.Style.Border.InsideBorder = XLBorderStyleValues.Thin
        headerSS.Style.Font.Bold = True
        'generate Scoresheet Review Field
        scoreSheetField.Style.Border.OutsideBorder = XLBorderStyleValues.Thick
        scoreSheetField.Style.Fill.BackgroundColor = XLColor.DarkGray
        scoreSheetField.Style.Border.InsideBorder = XLBorderStyleValues.Thin
        scoreSheetField.Style.Font.Bold = True
        scoreSheetField.Style.Alignment.Vertical = XLAlignmentVerticalValues.Center
        scoreSheetField.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center


        ' Each merge pairs a label cell (A1:B2, A3:B3) with a value cell to its right (C1:D2,
        ' C3:D3). The header range starts at A1, so these relative addresses match the sheet
        ' addresses.
        headerMl.Range("A1:B2").Merge()
        headerMl.Range("A3:B3").Merge()
        headerMl.Range("C1:D2").Merge()
        headerMl.Range("C3:D3").Merge()
        headerSS.Range("A1:B2").Merge()
        headerSS.Range("A3:B3").Merge()
        headerSS.Range("C1:D2").Merge()
        headerSS.Range("C3:D3").Merge()

        scoreSheetField.Merge()

        headerMl.Cell("A1").Value = "License number:"
        headerMl.Cell("C1").Value = TxtBReportChosenLicense.Text
        headerSS.Cell("A1").Value = "License number:"
        headerSS.Cell("C1").Value = TxtBReportChosenLicense.Text

        ' Cell addresses on a range are relative to its top-left corner, so A1 here is sheet cell
        ' K1, the top of the merged caption block.
        scoreSheetField.Cell("A1").Value = "Motoric Score / Incontinence / Behavior/ Weight"

        ' The trailing backslash lets the file name be appended directly, and the same folder path
        ' is opened after saving.
        Dim strPathMl = Application.StartupPath & "\"
        Dim strPath As String
        Dim cMouse As Integer

        Dim dt As New DataTable
        Dim dtSS As New DataTable
        ' This is the first column after the mouse data and holds a black separator; procedure
        ' blocks and score columns start one to the right. It is 9 with the user filter and 10
        ' without, because the unfiltered table has the extra Surgeon column.
        Dim startingColumnProcs As Integer

        ' With the user box checked, the file is named license_user.xlsx and the rows come from
        ' queries given LicenseIDRam and UserIDRam. The text boxes only supply labels and the file
        ' name.
        If ChBRUser.Checked Then
            strPath = strPathMl & TxtBReportChosenLicense.Text & "_" & TxtBReportChosenUser.Text & ".xlsx"
            headerMl.Cell("A3").Value = "Surgeon:"
            headerMl.Cell("C3").Value = TxtBReportChosenUser.Text
            headerSS.Cell("A3").Value = "Surgeon:"
            headerSS.Cell("C3").Value = TxtBReportChosenUser.Text
            'generate Mouselist Column Headers
            wsMl.Cell("A6").Value = "Subproject"
            wsMl.Cell("B6").Value = "Mouse Auto ID"
            wsMl.Cell("C6").Value = "Mouse Number"
            wsMl.Cell("D6").Value = "Experiment"
            wsMl.Cell("E6").Value = "Date of birth"
            wsMl.Cell("F6").Value = "Genotype"
            wsMl.Cell("G6").Value = "Date of death"
            wsMl.Cell("H6").Value = "Termination"

            dt = GenRepMiceUser(LicenseIDRam, UserIDRam)
            ' Data rows start at row 7, directly below the headers in row 6, so row index i of dt
            ' lands on sheet row i + 7, which the procedure loop relies on.
            wsMl.Cell(7, 1).InsertData(dt)

            wsSS.Cell("A6").Value = "Subproject"
            wsSS.Cell("B6").Value = "Mouse Auto ID"
            wsSS.Cell("C6").Value = "Mouse Number"
            wsSS.Cell("D6").Value = "Experiment"
            wsSS.Cell("E6").Value = "Date of birth"
            wsSS.Cell("F6").Value = "Genotype"
            wsSS.Cell("G6").Value = "Date of death"
            wsSS.Cell("H6").Value = "Date of first surgery"

            dtSS = GenScoreSheetMiceUser(LicenseIDRam, UserIDRam)
            ' Score data starts at row 8, one lower than the mouse list, so dtSS row i lands on
            ' sheet row i + 8. This leaves row i + 7 for the date row above each mouse's scores,
            ' starting with the otherwise empty row 7.
            wsSS.Cell(8, 1).InsertData(dtSS)
            startingColumnProcs = 9

        Else
            strPath = strPathMl & TxtBReportChosenLicense.Text & ".xlsx"
            'generate Mouselist Column Headers
            wsMl.Cell("A6").Value = "Surgeon"
            wsMl.Cell("B6").Value = "Subproject"
            wsMl.Cell("C6").Value = "Mouse Auto ID"
            wsMl.Cell("D6").Value = "Mouse Number"
            wsMl.Cell("E6").Value = "Experiment"
            wsMl.Cell("F6").Value = "Date of birth"
            wsMl.Cell("G6").Value = "Genotype"
            wsMl.Cell("H6").Value = "Date of death"
            wsMl.Cell("I6").Value = "Termination"

            dt = GenRepMiceLic(LicenseIDRam)
            wsMl.Cell(7, 1).InsertData(dt)
            wsSS.Cell("A6").Value = "Surgeon"
            wsSS.Cell("B6").Value = "Subproject"
            wsSS.Cell("C6").Value = "Mouse Auto ID"
            wsSS.Cell("D6").Value = "Mouse Number"
            wsSS.Cell("E6").Value = "Experiment"
            wsSS.Cell("F6").Value = "Date of birth"
            wsSS.Cell("G6").Value = "Genotype"
            wsSS.Cell("H6").Value = "Date of death"
            wsSS.Cell("I6").Value = "Date of first surgery"

            dtSS = GenScoreSheetMiceLicense(LicenseIDRam)
            wsSS.Cell(8, 1).InsertData(dtSS)
            startingColumnProcs = 10
        End If

        ' Header styling stops at startingColumnProcs - 1, the last mouse data column, so the
        ' separator column stays unstyled here.
        Dim tableHeaderMlrng = wsMl.Range(6, 1, 6, startingColumnProcs - 1)
        tableHeaderMlrng.Style.Border.InsideBorder = XLBorderStyleValues.Thin
        tableHeaderMlrng.Style.Border.OutsideBorder = XLBorderStyleValues.Thick
        tableHeaderMlrng.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
        tableHeaderMlrng.Style.Fill.BackgroundColor = XLColor.DarkGray
        tableHeaderMlrng.Style.Font.Bold = True

        Dim tableHeaderSSrng = wsSS.Range(6, 1, 6, startingColumnProcs - 1)
        tableHeaderSSrng.Style.Border.InsideBorder = XLBorderStyleValues.Thin
        tableHeaderSSrng.Style.Border.OutsideBorder = XLBorderStyleValues.Thick
        tableHeaderSSrng.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
        tableHeaderSSrng.Style.Fill.BackgroundColor = XLColor.DarkGray
        tableHeaderSSrng.Style.Font.Bold = True

        ' This is minus one when dt is empty, so the loop below does not run and the border step
        ' is skipped. cMaxProcs keeps the largest procedure index seen on any mouse to size that
        ' border.
        Dim cMaxUse As Integer = dt.Rows.Count - 1
        Dim cMaxProcs As Integer = 0

        Dim dtProcs As DataTable

        For i As Integer = 0 To cMaxUse


            ' Every row of dt must carry a non-null MouseAutoID, or CInt throws before the
            ' workbook is saved.
            cMouse = CInt(dt.Rows(i).Item("MouseAutoID"))
            dtProcs = GenRepProcedures(LicenseIDRam, cMouse)
            Dim cMaxProcsCurrent As Integer = dtProcs.Rows.Count - 1
            'Highlight alternating lines
            If (i <> 0 AndAlso (i Mod 2) <> 0) Then
                wsMl.Range(i + 7, 1, i + 7, (startingColumnProcs - 1)).Style.Fill.BackgroundColor = XLColor.FromArgb(245, 245, 245)
            End If

            'Create: Separator Columns After Procedures
            For ixx = 0 To cMaxProcsCurrent
                'Format Separatorcolumn
                wsMl.Column(startingColumnProcs + (7 * ixx)).Style.Fill.BackgroundColor = XLColor.Black
                ' Each procedure takes seven columns: a separator at startingColumnProcs + 7 * ixx
                ' followed by six data columns. With startingColumnProcs = 9 and ixx = 1, the
                ' separator is column 16 and the block spans columns 17 to 22. This work repeats
                ' for every mouse, so the mouse with the most procedures decides how many blocks
                ' appear.
                wsMl.Column(startingColumnProcs + (7 * ixx)).Width = 0.12

                'Rename Procedurearea
                Dim rCurrentProcedure = wsMl.Range(5, startingColumnProcs + 1 + (ixx * 7), 5, startingColumnProcs + 6 + (ixx * 7))
                ' Row 5 above the six headers gets a title numbered from 1, so ixx = 1 reads "2.
                ' Surgery/Imaging"; later mice write the same text into the same cells.
                rCurrentProcedure.Cell(1, 1).Value = CStr(ixx + 1) & ". Surgery/Imaging"
                rCurrentProcedure.Merge()
                rCurrentProcedure.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                rCurrentProcedure.Style.Font.Bold = True
                rCurrentProcedure.Style.Fill.BackgroundColor = XLColor.DarkGray
                rCurrentProcedure.Style.Border.OutsideBorder = XLBorderStyleValues.Thick

                'Create: Column Headers
                wsMl.Cell(6, startingColumnProcs + 1 + (ixx * 7)).Value = "Anasthesia"
                wsMl.Cell(6, startingColumnProcs + 2 + (ixx * 7)).Value = "Procedure"
                wsMl.Cell(6, startingColumnProcs + 3 + (ixx * 7)).Value = "Date of surgery"
                wsMl.Cell(6, startingColumnProcs + 4 + (ixx * 7)).Value = "Antagonist"
                wsMl.Cell(6, startingColumnProcs + 5 + (ixx * 7)).Value = "Postsurgery analgesia"
                wsMl.Cell(6, startingColumnProcs + 6 + (ixx * 7)).Value = "Notes"

                Dim rCurrentHeader = wsMl.Range(6, startingColumnProcs + 1 + (ixx * 7), 6, startingColumnProcs + 6 + (ixx * 7))
                rCurrentHeader.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                rCurrentHeader.Style.Font.Bold = True
                rCurrentHeader.Style.Fill.BackgroundColor = XLColor.DarkGray
                rCurrentHeader.Style.Border.InsideBorder = XLBorderStyleValues.Thin
                rCurrentHeader.Style.Border.OutsideBorder = XLBorderStyleValues.Thick

                'Highligh alternating lines
                If (i <> 0 AndAlso (i Mod 2) <> 0) Then
                    ' Shading is repeated for each block because the first shading only covered
                    ' the mouse data columns.
                    wsMl.Range(i + 7, startingColumnProcs + 1 + (ixx * 7), i + 7, startingColumnProcs + 6 + (ixx * 7)).Style.Fill.BackgroundColor = XLColor.FromArgb(245, 245, 245)
                End If

                'Insert: Procedure Info
                Dim fRow As DataRow = dtProcs.Rows(ixx)
                ' Clone copies only the schema, so each procedure row is moved into its own
                ' one-row table. That table is then placed at the mouse's row, starting at the
                ' block's first data column.
                Dim mColumnProc As DataTable = dtProcs.Clone
                mColumnProc.ImportRow(fRow)

                wsMl.Cell(i + 7, startingColumnProcs + 1 + (ixx * 7)).InsertData(mColumnProc)
                mColumnProc = Nothing

                ' The separator columns are never included in this sizing, so their 0.12 width
                ' survives.
                wsMl.Columns(startingColumnProcs + 1 + (ixx * 7), startingColumnProcs + 6 + (ixx * 7)).AdjustToContents()

                ' This tracks the widest mouse. With cMaxProcs = 2 there are three blocks, and the
                ' border range below extends to column startingColumnProcs + 6 + 14.
                If cMaxProcs < ixx Then
                    cMaxProcs = ixx
                End If

            Next

        Next

        Dim cMaxUseSS As Integer = dtSS.Rows.Count - 1
        ' noMouseID records that the previous dtSS row had a null MouseAutoID.
        ' saveLastSSRowMouseID stores that row's index plus one, so saveLastSSRowMouseID + 7 is
        ' that row's sheet row. cMaxColsSS and cMaxRowsSS record how far score cells were written,
        ' for the x fill.
        Dim noMouseID As Boolean = False
        Dim saveLastSSRowMouseID As Integer = 0
        Dim cMaxColsSS As Integer = 0
        Dim cMaxRowsSS As Integer = 0

        Dim dtSSProcs As DataTable

        For i As Integer = 0 To cMaxUseSS


            ' A row with a null MouseAutoID gets no scores. Its sheet row then serves as the date
            ' row for the next mouse, which writes into row i + 7 while noMouseID is set.
            If IsDBNull(dtSS.Rows(i).Item("MouseAutoID")) Then
                'Mouse does not have a surgery
                noMouseID = True
                saveLastSSRowMouseID = i + 1
                Continue For
            Else
                cMouse = CInt(dtSS.Rows(i).Item("MouseAutoID"))
            End If

            dtSSProcs = GenRepSS(LicenseIDRam, cMouse)
            ' Mice with no scoring rows leave their columns blank and do not move cMaxRowsSS.
            If dtSSProcs.Rows.Count > 0 Then


                Dim cMaxTimepointsCurrent As Integer = dtSSProcs.Rows.Count - 1

                For ixx As Integer = 0 To cMaxTimepointsCurrent

                    Dim mColumnProc As DataRow = dtSSProcs.Rows(ixx)
                    Dim nmColumnProc As DataTable = dtSSProcs.Clone
                    nmColumnProc.ImportRow(mColumnProc)

                    Dim sScoresheetline As String
                    Dim sDate As String = nmColumnProc.Rows(0)("date").ToString
                    ' Each timepoint becomes one cell in column startingColumnProcs + 1 + ixx, so
                    ' ixx = 2 with startingColumnProcs = 9 lands in column 12. The text joins
                    ' motoricScore, incontinence, behavior and weight with slashes, in the order
                    ' given by the caption in K1, and a DBNull value becomes empty text.
                    sScoresheetline = nmColumnProc.Rows(0)("motoricScore").ToString & "/" _
                        & nmColumnProc.Rows(0)("incontinence").ToString & "/" _
                        & nmColumnProc.Rows(0)("behavior").ToString & "/" _
                        & nmColumnProc.Rows(0)("weight").ToString

                    ' Date cells go one row above the score line, so for the first mouse they land
                    ' in row 7.
                    If i = 0 Then
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Value = sDate
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Font.Bold = True
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Fill.BackgroundColor = XLColor.DarkGray
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Font.FontColor = XLColor.White

                    End If

                    ' After a mouse without surgery, that mouse's row is free, so the dates go
                    ' there. The flag is cleared only at the last timepoint so that every date in
                    ' the row gets written.
                    If noMouseID = True Then
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Value = sDate
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Font.Bold = True
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Fill.BackgroundColor = XLColor.DarkGray
                        wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Style.Font.FontColor = XLColor.White
                        If ixx = cMaxTimepointsCurrent Then
                            noMouseID = False
                        End If
                    End If

                    ' When the stored value is below i, the dates are also written into row
                    ' saveLastSSRowMouseID + 7. Before any null row the value is 0, which gives
                    ' row 7 for every mouse after the first.
                    If saveLastSSRowMouseID < i Then
                        wsSS.Cell(saveLastSSRowMouseID + 7, startingColumnProcs + 1 + ixx).Value = sDate
                        wsSS.Cell(saveLastSSRowMouseID + 7, startingColumnProcs + 1 + ixx).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                        wsSS.Cell(saveLastSSRowMouseID + 7, startingColumnProcs + 1 + ixx).Style.Font.Bold = True
                        wsSS.Cell(saveLastSSRowMouseID + 7, startingColumnProcs + 1 + ixx).Style.Fill.BackgroundColor = XLColor.DarkGray
                        wsSS.Cell(saveLastSSRowMouseID + 7, startingColumnProcs + 1 + ixx).Style.Font.FontColor = XLColor.White
                    End If

                    ' Every timepoint column in row 6 gets the same caption, written again for
                    ' each mouse.
                    wsSS.Cell(6, startingColumnProcs + 1 + ixx).Value = "Date of score"
                    wsSS.Cell(6, startingColumnProcs + 1 + ixx).Style.Fill.BackgroundColor = XLColor.DarkGray
                    wsSS.Cell(6, startingColumnProcs + 1 + ixx).Style.Font.Bold = True
                    wsSS.Cell(6, startingColumnProcs + 1 + ixx).Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center

                    wsSS.Cell(i + 8, startingColumnProcs + 1 + ixx).Value = sScoresheetline


                    If cMaxColsSS < ixx Then
                        cMaxColsSS = ixx
                    End If

                Next

                ' This holds the last scored index plus one, so the fill loop visits sheet rows 7
                ' through cMaxRowsSS + 7.
                If cMaxRowsSS < i + 1 Then
                    cMaxRowsSS = i + 1
                End If
            End If


        Next

        ' Empty date or score cells are marked with x over the rectangle set by the largest row
        ' and column reached. For example, cMaxRowsSS = 3 and cMaxColsSS = 1 cover rows 7 to 10 in
        ' two columns starting at startingColumnProcs + 1.
        For i = 0 To cMaxRowsSS
            For ixx = 0 To cMaxColsSS
                If wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Value.ToString = "" Then
                    wsSS.Cell(i + 7, startingColumnProcs + 1 + ixx).Value = "x"

                End If
            Next
        Next

        'Apply Borders to Table, if it has a mouse
        If cMaxUse >= 0 Then
            ' Rows run from 7 to the last mouse at cMaxUse + 7, and columns run to the end of the
            ' widest procedure block. With 3 mice, cMaxProcs = 1 and startingColumnProcs = 9, this
            ' gives rows 7 to 9 and columns 1 to 22.
            Dim tableRNG = wsMl.Range(7, 1, cMaxUse + 7, startingColumnProcs + 6 + (cMaxProcs * 7))
            tableRNG.Style.Border.InsideBorder = XLBorderStyleValues.Thin
            tableRNG.Style.Border.OutsideBorder = XLBorderStyleValues.Thin
        End If

        ' Only the mouse data columns are sized here, since the procedure columns were already
        ' sized inside the loop.
        wsMl.Columns(1, (startingColumnProcs - 1)).AdjustToContents()

        wsSS.Columns.AdjustToContents()

        ' The separator width is set after AdjustToContents on all columns, so that fit does not
        ' widen it again.
        wsSS.Column(startingColumnProcs).Style.Fill.BackgroundColor = XLColor.Black
        wsSS.Column(startingColumnProcs).Width = 0.12

        ' The same license and user text always produce the same file name in the application
        ' folder.
        wb.SaveAs(strPath)
        ' Opens the application folder through the shell, not the workbook itself. Mono's shell
        ' cannot open a folder, so on Linux it is handed to the desktop's folder opener.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", Application.StartupPath)
        Else
            System.Diagnostics.Process.Start(strPathMl)
        End If

        dt = Nothing

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form disposal run even if releasing the components throws, and
        ' components is checked for Nothing before use.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

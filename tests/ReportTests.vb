Imports ClosedXML.Excel

Public Class ReportTests
    ''' <summary>
    ''' Generate report for licence L-1, then for its user Anna; each workbook is read back beside the
    ''' program, and the folder handed to a stand-in xdg-open that keeps what it was given.
    ''' </summary>
    <Fact>
    Public Sub Report_writes_the_mouse_list_and_score_sheet_of_the_licence_and_of_a_user()
        Using s As New Session(Session.Mice)
            Dim opener = Path.Combine(s.Folder, "xdg-open")
            File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & s.Folder & "/opened""" & vbLf)
            Process.Start("chmod", "+x " & opener).WaitForExit()
            Dim search = Environment.GetEnvironmentVariable("PATH")
            Environment.SetEnvironmentVariable("PATH", s.Folder & ":" & search)
            Try
                Session.Press(s.Form.DGLicense, 0)
                s.Form.BtnGenerateReport.PerformClick()
                Session.Press(s.Form.DGUsers, 0)
                s.Form.ChBRUser.Checked = True
                s.Form.BtnGenerateReport.PerformClick()
                ' A user, and then a licence, without mice.
                s.Exec("DELETE FROM mouse WHERE mouseAutoID = 4")
                Session.Press(s.Form.DGLicense, 1)
                Session.Press(s.Form.DGUsers, 1)
                s.Form.BtnGenerateReport.PerformClick()
                s.Form.ChBRUser.Checked = False
                s.Form.BtnGenerateReport.PerformClick()
            Finally
                Environment.SetEnvironmentVariable("PATH", search)
            End Try
            Assert.Empty(s.Messages)
            Assert.True(s.Form.Visible)

            ' Mouse list: surgeon, subproject, mouse id ... termination, then each procedure in a block of its own.
            Assert.Equal({"Surgeon|Subproject|Mouse Auto ID|Mouse Number|Experiment|Date of birth|Genotype|Date of death|Termination||Anasthesia|Procedure|Date of surgery|Antagonist|Postsurgery analgesia|Notes",
                          "Anna|SP-A|1|M1|E1|2026-01-01|WT|2026-03-01|Perfusion||Iso|Surgery|2026-02-01|Ati|Bup|left",
                          "Anna|SP-B|3|M3|E2|2026-01-02|WT||||Iso|Surgery|2026-02-05|none|Bup|",
                          "Ben|SP-A|2|M2|E1|2026-01-01|WT|2026-03-01|Perfusion||Iso|Surgery|2026-02-01|none|Bup|"},
                         Sheet("L-1.xlsx", "Mouselist", 6, 9, 16))
            ' Score sheet: mice by first surgery, a blank row before each new date, which carries the score days
            ' of the mice below it; a missing score day is "x".
            Assert.Equal({"||||||||||2026-02-02|2026-02-03",
                          "Anna|SP-A|1|M1|E1|2026-01-01|WT|2026-03-01|2026-02-01||1/0/1/23.5|0.5/0/0/24",
                          "Ben|SP-A|2|M2|E1|2026-01-01|WT|2026-03-01|2026-02-01||2/1/2/21|x",
                          "||||||||||2026-02-06|x",
                          "Anna|SP-B|3|M3|E2|2026-01-02|WT||2026-02-05||0/0/0/25|x"},
                         Sheet("L-1.xlsx", "Score sheet", 7, 11, 12))
            Assert.Equal({"Subproject|Mouse Auto ID|Mouse Number|Experiment|Date of birth|Genotype|Date of death|Termination",
                          "SP-A|1|M1|E1|2026-01-01|WT|2026-03-01|Perfusion",
                          "SP-B|3|M3|E2|2026-01-02|WT||"},
                         Sheet("L-1_Anna.xlsx", "Mouselist", 6, 8, 8))
            Assert.Equal({"|||||||||2026-02-02|2026-02-03",
                          "SP-A|1|M1|E1|2026-01-01|WT|2026-03-01|2026-02-01||1/0/1/23.5|0.5/0/0/24",
                          "|||||||||2026-02-06|x",
                          "SP-B|3|M3|E2|2026-01-02|WT||2026-02-05||0/0/0/25|x"},
                         Sheet("L-1_Anna.xlsx", "Score sheet", 7, 10, 11))
            Assert.Equal({"Subproject|Mouse Auto ID|Mouse Number|Experiment|Date of birth|Genotype|Date of death|Date of first surgery", "|||||||"},
                         Sheet("L-2_Ben.xlsx", "Score sheet", 6, 7, 8))
            Assert.Equal({"Surgeon|Subproject|Mouse Auto ID|Mouse Number|Experiment|Date of birth|Genotype|Date of death|Date of first surgery", "||||||||"},
                         Sheet("L-2.xlsx", "Score sheet", 6, 7, 9))
            Assert.Equal(Enumerable.Repeat(Application.StartupPath, 4), File.ReadAllLines(Path.Combine(s.Folder, "opened")))
        End Using
    End Sub

    ''' <summary>Rows first to last of a sheet, each cell of columns 1 to lastColumn joined with "|"; the workbook is deleted.</summary>
    Private Shared Function Sheet(workbookName As String, name As String, first As Integer, last As Integer, lastColumn As Integer) As String()
        Dim workbook = Path.Combine(Application.StartupPath, workbookName)
        Try
            Using wb As New XLWorkbook(workbook)
                Dim ws = wb.Worksheet(name)
                Return Enumerable.Range(first, last - first + 1).Select(Function(r) String.Join("|", Enumerable.Range(1, lastColumn).Select(Function(c) ws.Cell(r, c).Value.ToString))).ToArray()
            End Using
        Finally
            If name = "Score sheet" Then File.Delete(workbook)
        End Try
    End Function
End Class

' Event handlers and report queries for the mouse-list form. Context-menu and button handlers
' delete genotypes and procedures, edit procedures, link genotypes to subprojects, load mice by
' licence or subproject and set mouse signatures, while private functions read report tables
' through ReadDB. The handlers share form-level fields (GenotypeIDRam, ProcedureIDRam,
' SubprojectIDRam, LicenseIDRam and their name counterparts) that must hold a selection before a
' menu item or button acts on them. Each change is sent as one SQL string through WriteDB and is
' followed by a reload, so the grids show the database state. Procedure editing takes two steps: a
' menu item enters edit mode, and BtnEditProcedure writes the update and leaves edit mode. The two
' score-sheet builders add each mouse's first procedure date, sort on it and insert blank rows
' between date groups.
Imports ClosedXML.Excel

Partial Public Class mouselistmoderator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the genotype held in GenotypeIDRam only if CheckGenotypes finds no subproject that
    ''' uses it. Both the selected id and name are cleared on every path, so a later menu action
    ''' needs a fresh selection.
    ''' </summary>
    Private Sub CMSAllGenotypesDelete_Click(sender As Object, e As EventArgs) Handles CMSAllGenotypesDelete.Click
        Dim GenotypeSubprojectDT As New DataTable
        If MsgBox("Are you sure you want to delete the genotype: " & GenotypeRam & " ?", vbQuestion + vbYesNo, "Please confirm") = vbYes Then
            GenotypeSubprojectDT = CheckGenotypes(GenotypeIDRam)
            If GenotypeSubprojectDT.Rows.Count > 0 Then
                ' Column 0 is shown as the subproject name and column 1 as its id. When several
                ' subprojects use the genotype, only the first row is reported.
                MsgBox("This genotype is already used in following subproject:" & Environment.NewLine & GenotypeSubprojectDT.Rows(0).ItemArray(0).ToString & ", subproject id: " & GenotypeSubprojectDT.Rows(0).ItemArray(1).ToString & Environment.NewLine & "Please remove the genotype from this subproject first.")
                Exit Sub
            Else
                WriteDB("DELETE FROM genotype WHERE genotype.id= " & GenotypeIDRam)
            End If
            ' The grid is reloaded before the id is cleared, so it no longer shows the deleted
            ' genotype.
            LoadGenotypes()
            GenotypeIDRam = Nothing
            GenotypeRam = Nothing
        Else
            GenotypeIDRam = Nothing
            GenotypeRam = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Inserts one genotypeForSubproject link for each selected row in DGGenotypesAll, using column
    ''' 0 of the bound row as the genotype id.
    ''' </summary>
    Private Sub BtnAssignGenotype_Click(sender As Object, e As EventArgs) Handles BtnAssignGenotype.Click
        ' A subproject id equal to Nothing means none is chosen, so nothing is inserted.
        If SubprojectIDRam = Nothing Then
            MsgBox("Choose a subproject first.")
            Exit Sub
        End If
        Try
            For Each row As DataGridViewRow In DGGenotypesAll.SelectedRows
                If row.Selected Then
                    WriteDB("insert into genotypeForSubproject (subproject_id, genotype_id) values ('" & SubprojectIDRam & "','" & row.DataBoundItem(0) & "')")
                End If
            Next
        Catch ex As Exception
            ' An exception ends the loop. Links already inserted for earlier rows stay, and the
            ' reload below still runs.
            MsgBox(ex.Message)
        End Try
        LoadGivenGenotypes(SubprojectIDRam, SubprojectRam)
    End Sub

    ''' <summary>
    ''' Removes the link between the current subproject and each genotype selected in DGGenotype.
    ''' The genotype row itself is kept.
    ''' </summary>
    Private Sub CMSGenotypeRemove_Click(sender As Object, e As EventArgs) Handles CMSGenotypeRemove.Click
        Try
            For Each row As DataGridViewRow In DGGenotype.SelectedRows
                If row.Selected Then
                    WriteDB("DELETE FROM genotypeForSubproject WHERE subproject_id = " & SubprojectIDRam & " AND genotype_id = " & row.DataBoundItem(0))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reloads the subproject's genotype list even after an error, so the grid shows which
        ' removals took effect.
        LoadGivenGenotypes(SubprojectIDRam, SubprojectRam)
    End Sub

    ''' <summary>
    ''' Enters edit mode. The new-procedure button is disabled, and the gold boxes ask for an
    ''' anaesthesia and an analgesia choice.
    ''' </summary>
    Private Sub CMSAllProceduresEdit_Click(sender As Object, e As EventArgs) Handles CMSAllProceduresEdit.Click
        BtnEditProcedure.Enabled = True
        BtnNewProcedure.Enabled = False
        TxtBProcedure.Text = ProcedureRam
        ' Only the name is cleared. ProcedureIDRam must stay set because BtnEditProcedure uses it
        ' in its WHERE clause.
        ProcedureRam = Nothing
        TxtBShowAnasthesia.BackColor = Color.Gold
        TxtBShowAnalgesia.BackColor = Color.Gold
    End Sub

    ''' <summary>
    ''' Writes the edited procedure. The name, analgesia and anaesthesia are checked in that order,
    ''' and the first one missing stops the update.
    ''' </summary>
    Private Sub BtnEditProcedure_Click(sender As Object, e As EventArgs) Handles BtnEditProcedure.Click
        If TxtBProcedure.Text = Nothing Then
            MsgBox("Enter a new procedure name.")
            Exit Sub
        ElseIf AnalgesiaIDRam = Nothing Then
            MsgBox("Select an analgesia first.")
            Exit Sub
        ElseIf AnasthesiaIDRam = Nothing Then
            MsgBox("Select an anasthesia first.")
            Exit Sub
        End If
        ' Single quotes in the name are doubled so they stay inside the SQL string literal.
        WriteDB("UPDATE procedureType SET procedure = '" & Replace(TxtBProcedure.Text, "'", "''") & "', anasthesiaType_id = '" & AnasthesiaIDRam & "', postsurgeryAnalgesia_id = '" & AnalgesiaIDRam & "' WHERE procedureType.id = " & ProcedureIDRam)
        ' Clears the inputs, resets the colours and swaps the buttons back, leaving edit mode.
        TxtBProcedure.Clear()
        TxtBShowAnalgesia.Clear()
        TxtBShowAnasthesia.Clear()
        TxtBShowAnasthesia.BackColor = SystemColors.Control
        TxtBShowAnalgesia.BackColor = SystemColors.Control
        BtnEditProcedure.Enabled = False
        BtnNewProcedure.Enabled = True
        LoadProcedures()
    End Sub

    ''' <summary>
    ''' Deletes the procedure type held in ProcedureIDRam after confirmation. The selection is
    ''' cleared on both answers.
    ''' </summary>
    Private Sub CMSAllProceduresDelete_Click(sender As Object, e As EventArgs) Handles CMSAllProceduresDelete.Click
        If MsgBox("Are you sure you want to delete the procedure: " & ProcedureRam & " ?", vbQuestion + vbYesNo, "Please confirm") = vbYes Then
            WriteDB("DELETE FROM procedureType WHERE procedureType.id= " & ProcedureIDRam)
            LoadProcedures()
            ProcedureIDRam = Nothing
            ProcedureRam = Nothing
        Else
            ProcedureIDRam = Nothing
            ProcedureRam = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Loads the mice of the chosen licence and subproject, then shows both in the header boxes.
    ''' </summary>
    Private Sub CMSSubprojectLoadMice_Click(sender As Object, e As EventArgs) Handles CMSSubprojectLoadMice.Click
        LoadMiceSubproject(LicenseIDRam, SubprojectIDRam)
        TxtBChosenLicense.Text = LicenseNumberRam
        TxtBShowMSubproject.Text = SubprojectRam
    End Sub

    Private Sub CMSLicenseLoadMice_Click(sender As Object, e As EventArgs) Handles CMSLicenseLoadMice.Click
        LoadMiceLicense(LicenseIDRam)
        TxtBChosenLicense.Text = LicenseNumberRam
        ' The dashes show that the list covers the whole licence, with no subproject filter.
        TxtBShowMSubproject.Text = " - - - "
    End Sub

    ''' <summary>
    ''' Empties the mouse grid whenever the option changes. CheckedChanged fires both when the
    ''' button is checked and when it is unchecked.
    ''' </summary>
    Private Sub RadioButtonWithSignature_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonWithSignature.CheckedChanged
        DGMice.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Sets the typed signature on each selected mouse. Column 1 of the bound row is used as
    ''' mouseAutoID.
    ''' </summary>
    Private Sub BtnNewSignature_Click(sender As Object, e As EventArgs) Handles BtnNewSignature.Click
        If TxtBSignature.Text = "" Then
            MsgBox("Please enter a new signature.")
            Exit Sub
        End If

        Try
            For Each row As DataGridViewRow In DGMice.SelectedRows
                If row.Selected Then
                    WriteDB("UPDATE mouse SET signature = ('" & Replace(TxtBSignature.Text, "'", "''") & "') WHERE mouse.mouseAutoID = " & row.DataBoundItem(1))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reloads the licence-wide list, whatever list was shown before.
        LoadMiceLicense(LicenseIDRam)
        TxtBSignature.Clear()
    End Sub

    ''' <summary>
    ''' Lists only signed mice of a licence, sorted by subproject. The joins are all inner joins, so
    ''' a mouse with no matching termination row is left out.
    ''' </summary>
    Private Function GenRep(LicID As Integer)
        Return ReadDB("select mouse.signature, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, subproject.subproject, mouse.dateOfDeath, termination.termination from mouse JOIN genotype JOIN subproject JOIN license JOIN termination ON mouse.genotype_id = genotype.id And mouse.subproject_id = subproject.id And subproject.license_id = license.id And mouse.termination_id = termination.id WHERE license.id = " & LicID & " And mouse.signature Is Not NULL order by subproject.subproject")
    End Function
    ''' <summary>
    ''' Mice of one user within one licence. The LEFT JOIN keeps mice with no termination, and their
    ''' termination column is null.
    ''' </summary>
    Private Function GenRepMiceUser(LicID As Integer, UsID As Integer)
        Return ReadDB("SELECT subproject.subproject, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, mouse.dateOfDeath, termination.termination FROM mouse JOIN subproject JOIN license JOIN genotype JOIN user ON mouse.genotype_id = genotype.id AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id AND mouse.user_id = user.id LEFT JOIN termination ON mouse.termination_id = termination.id WHERE mouse.user_id = " & UsID & " AND license.id = " & LicID)
    End Function
    ''' <summary>
    ''' Same as the user report but for every user of the licence, sorted by user name.
    ''' </summary>
    Private Function GenRepMiceLic(LicID As Integer)
        Return ReadDB("SELECT user.name, subproject.subproject, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, mouse.dateOfDeath, termination.termination FROM mouse JOIN subproject JOIN license JOIN genotype JOIN user ON mouse.genotype_id = genotype.id AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id AND mouse.user_id = user.id LEFT JOIN termination ON mouse.termination_id = termination.id WHERE license.id = " & LicID & " ORDER BY user.name")
    End Function
    ''' <summary>
    ''' Lists one mouse's procedures in date order, with their anaesthesia and analgesia. A mouse
    ''' outside the given licence gives no rows.
    ''' </summary>
    Private Function GenRepProcedures(LicID As Integer, MouseAutoID As Integer)
        Return ReadDB("SELECT anasthesiaType.anasthesia, procedureType.procedure, procedure.dateOfProcedure, procedure.antagonist, postsurgeryAnalgesia.analgesia, procedure.notes FROM procedure JOIN mouse JOIN procedureType JOIN anasthesiaType JOIN postsurgeryAnalgesia JOIN subproject JOIN license ON procedure.mouseAutoID_id = mouse.mouseAutoID And procedure.procedureType_id = procedureType.id And procedureType.anasthesiaType_id = anasthesiaType.id And procedureType.postsurgeryAnalgesia_id=postsurgeryAnalgesia.id AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id WHERE license.id = " & LicID & " AND mouse.mouseAutoID = " & MouseAutoID & " ORDER BY procedure.dateOfProcedure")
    End Function
    ''' <summary>
    ''' Builds a score sheet for every mouse of a licence, grouped by the date of each mouse's first
    ''' procedure.
    ''' </summary>
    Private Function GenScoreSheetMiceLicense(LicID As Integer)
        Dim GenScoreSheetMiceLicenseDT As New DataTable
        Dim GenScoreSheetMiceLicenseProceduresDT As New DataTable
        GenScoreSheetMiceLicenseDT = ReadDB("SELECT user.name, subproject.subproject, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, mouse.dateOfDeath FROM mouse JOIN subproject JOIN license JOIN genotype JOIN user ON mouse.genotype_id = genotype.id AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id AND mouse.user_id = user.id WHERE license.id = " & LicID & " ORDER BY user.name")
        ' A column added without a type is a string column. Later assignments store text, and the
        ' sort compares text, not dates.
        GenScoreSheetMiceLicenseDT.Columns.Add("dateOfProcedure")
        Dim j As Integer
        For j = 0 To (GenScoreSheetMiceLicenseDT.Rows.Count - 1) Step 1
            ' Column lookup falls back to a case-insensitive match, so "MouseAutoID" finds the
            ' selected mouseAutoID column.
            Dim MouseAutoID = Integer.Parse(GenScoreSheetMiceLicenseDT.Rows(j).Item("MouseAutoID"))
            ' Runs one query per mouse. Because the result is ordered by date, Rows(0) is the
            ' earliest procedure.
            GenScoreSheetMiceLicenseProceduresDT = ReadDB("SELECT procedure.dateOfProcedure FROM procedure JOIN mouse JOIN subproject JOIN license ON procedure.mouseAutoID_id = mouse.mouseAutoID AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id WHERE license.id = " & LicID & " AND mouse.mouseAutoID = " & MouseAutoID & " ORDER BY procedure.dateOfProcedure")
            If GenScoreSheetMiceLicenseProceduresDT.Rows.Count > 0 Then
                GenScoreSheetMiceLicenseDT.Rows(j).Item("dateOfProcedure") = GenScoreSheetMiceLicenseProceduresDT.Rows(0).Item("dateOfProcedure")
            Else
                ' A mouse with no procedure gets this text, which then sorts as text against the
                ' date strings.
                GenScoreSheetMiceLicenseDT.Rows(j).Item("dateOfProcedure") = "no surgery yet"
            End If
        Next
        GenScoreSheetMiceLicenseDT.DefaultView.Sort = "dateOfProcedure ASC"
        ' ToTable copies the rows in sorted order. InsertAt below works on the physical row order,
        ' which DefaultView.Sort alone does not change.
        GenScoreSheetMiceLicenseDT = GenScoreSheetMiceLicenseDT.DefaultView.ToTable
        Dim lastvalue As String
        Dim rowcount As Integer
        Dim endofdt As Boolean
        rowcount = 0
        ' An empty table, for a licence or user without mice, skips the loop.
        endofdt = GenScoreSheetMiceLicenseDT.Rows.Count = 0
        Do Until endofdt = True
            If rowcount = 0 Then
                ' The loop runs only when the table holds a row, so Rows(0) exists. With rows
                ' sorted, a blank row goes in before each row whose date differs from the one
                ' before it.
                lastvalue = GenScoreSheetMiceLicenseDT.Rows(rowcount).Item("dateOfProcedure").ToString
            Else
                ' Example with sorted dates A, A, B: at rowcount 2 the value B differs, so a blank
                ' row is inserted at 2, giving A, A, blank, B. The next pass reads the shifted B,
                ' which equals lastvalue, so no second blank row is added.
                If GenScoreSheetMiceLicenseDT.Rows(rowcount).Item("dateOfProcedure").ToString <> lastvalue Then
                    If GenScoreSheetMiceLicenseDT.Rows(rowcount).Item("dateOfProcedure").ToString <> lastvalue Then
                        lastvalue = GenScoreSheetMiceLicenseDT.Rows(rowcount).Item("dateOfProcedure").ToString
                        GenScoreSheetMiceLicenseDT.Rows.InsertAt(GenScoreSheetMiceLicenseDT.NewRow(), rowcount)
                    End If
                End If
            End If
            Try
                ' This only probes whether a next row exists. Indexing past the end throws, which
                ' ends the loop after the last row has been handled.
                GenScoreSheetMiceLicenseDT.Rows(rowcount + 1).Item("mouseAutoID").ToString()
            Catch ex As Exception
                endofdt = True
            End Try
            rowcount += 1
        Loop
        Return GenScoreSheetMiceLicenseDT
    End Function
    ''' <summary>
    ''' Same grouping as GenScoreSheetMiceLicense, limited to one user's mice. The final order comes
    ''' from the date sort, not from the SQL ORDER BY.
    ''' </summary>
    Private Function GenScoreSheetMiceUser(LicID As Integer, UsID As Integer)
        Dim GenScoreSheetMiceUserDT As New DataTable
        Dim GenScoreSheetMiceUserProceduresDT As New DataTable
        GenScoreSheetMiceUserDT = ReadDB("SELECT subproject.subproject, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, mouse.dateOfDeath FROM mouse JOIN subproject JOIN license JOIN genotype JOIN user ON mouse.genotype_id = genotype.id AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id AND mouse.user_id = user.id WHERE license.id = " & LicID & " AND user.id = " & UsID & " ORDER BY user.name")
        GenScoreSheetMiceUserDT.Columns.Add("dateOfProcedure")
        Dim j As Integer
        For j = 0 To (GenScoreSheetMiceUserDT.Rows.Count - 1) Step 1
            Dim MouseAutoID = Integer.Parse(GenScoreSheetMiceUserDT.Rows(j).Item("MouseAutoID"))
            ' Runs one query per mouse, and its first row is taken as that mouse's earliest
            ' procedure date.
            GenScoreSheetMiceUserProceduresDT = ReadDB("SELECT procedure.dateOfProcedure FROM procedure JOIN mouse JOIN subproject JOIN license ON procedure.mouseAutoID_id = mouse.mouseAutoID AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id WHERE license.id = " & LicID & " AND mouse.mouseAutoID = " & MouseAutoID & " ORDER BY procedure.dateOfProcedure")
            If GenScoreSheetMiceUserProceduresDT.Rows.Count > 0 Then
                GenScoreSheetMiceUserDT.Rows(j).Item("dateOfProcedure") = GenScoreSheetMiceUserProceduresDT.Rows(0).Item("dateOfProcedure")
            Else
                GenScoreSheetMiceUserDT.Rows(j).Item("dateOfProcedure") = "no surgery yet"
            End If
        Next
        GenScoreSheetMiceUserDT.DefaultView.Sort = "dateOfProcedure ASC"
        ' Copies the rows in sorted order so that InsertAt positions follow the date order.
        GenScoreSheetMiceUserDT = GenScoreSheetMiceUserDT.DefaultView.ToTable
        Dim lastvalue As String
        Dim rowcount As Integer
        Dim endofdt As Boolean
        rowcount = 0
        ' An empty table, for a licence or user without mice, skips the loop.
        endofdt = GenScoreSheetMiceUserDT.Rows.Count = 0
        Do Until endofdt = True
            If rowcount = 0 Then
                lastvalue = GenScoreSheetMiceUserDT.Rows(rowcount).Item("dateOfProcedure").ToString
            Else
                ' A blank row goes in when the date changes. The row that was shifted down is
                ' checked on the next pass against the updated lastvalue.
                If GenScoreSheetMiceUserDT.Rows(rowcount).Item("dateOfProcedure").ToString <> lastvalue Then
                    If GenScoreSheetMiceUserDT.Rows(rowcount).Item("dateOfProcedure").ToString <> lastvalue Then
                        lastvalue = GenScoreSheetMiceUserDT.Rows(rowcount).Item("dateOfProcedure").ToString
                        GenScoreSheetMiceUserDT.Rows.InsertAt(GenScoreSheetMiceUserDT.NewRow(), rowcount)
                    End If
                End If
            End If
            Try
                ' Indexing past the last row throws, and that exception ends the loop.
                GenScoreSheetMiceUserDT.Rows(rowcount + 1).Item("mouseAutoID").ToString()
            Catch ex As Exception
                endofdt = True
            End Try
            rowcount += 1
        Loop
        Return GenScoreSheetMiceUserDT
    End Function
    ''' <summary>
    ''' Returns one mouse's score entries (motoric score, incontinence, behaviour, weight) in date
    ''' order, limited to the given licence.
    ''' </summary>
    Private Function GenRepSS(LicID As Integer, MouseAutoID As Integer)
        Return ReadDB("SELECT mouseScore.date, mouseScore.motoricScore, mouseScore.incontinence, mouseScore.behavior, mouseScore.weight from mouseScore JOIN mouse JOIN subproject JOIN license ON mouseScore.mouseAutoID_id = mouse.mouseAutoID AND mouse.subproject_id = subproject.id AND subproject.license_id = license.id WHERE license.id = " & LicID & " AND mouse.mouseAutoID = " & MouseAutoID & " ORDER BY mouseScore.date")
    End Function

End Class

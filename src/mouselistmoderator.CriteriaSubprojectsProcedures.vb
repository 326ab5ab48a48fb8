' Handles the form's maintenance of cumulative criteria, subprojects, analgesia and anasthesia
' types, procedure types and genotypes, and links criteria to licenses and procedures to
' subprojects. Each grid's CellMouseDown handler copies the clicked row into form-level fields
' ending in Ram. The context-menu Edit handler moves those values into the textboxes and swaps the
' New and Edit buttons. The Edit button then sends an UPDATE through WriteDB, clears the inputs
' and reloads the grid through its Load routine. Delete, Assign and Edit read the id fields a
' click stored, so a row must be clicked first. SQL is built as text, with single quotes in typed
' values doubled so they stay inside the literals.
Imports System.ComponentModel
Imports System.Data
Imports ClosedXML.Excel
Imports System.Data.SQLite


Partial Public Class mouselistmoderator
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs for any mouse button, so a right-click that opens the context menu has already cached
    ''' the row the menu acts on. A RowIndex of -1 is the column header row and is ignored.
    ''' </summary>
    Private Sub DGCumulativeCriteria_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGCumulativeCriteria.CellMouseDown 'If chosen criteria is right-clicked...
        If e.RowIndex >= 0 Then
            ' A right-click does not move the DataGridView's current cell by itself. Setting it
            ' here makes CurrentRow, read below, the clicked row rather than the previously
            ' selected one.
            Me.DGCumulativeCriteria.CurrentCell = Me.DGCumulativeCriteria(e.ColumnIndex, e.RowIndex)
            With DGCumulativeCriteria
                Dim rowindex As Integer
                If e.RowIndex >= 0 Then

                    rowindex = .CurrentRow.Index
                    Try
                        ' ToString on a cell whose Value is Nothing throws. The message is shown,
                        ' and fields assigned before the failing cell keep their new values while
                        ' the rest keep their old ones.
                        CumCritIDRam = .Rows(rowindex).Cells("id").Value.ToString
                        CumCritMotoricScoreRam = .Rows(rowindex).Cells("motoricScore").Value.ToString
                        CumCritWeightRam = .Rows(rowindex).Cells("weight").Value.ToString
                        CumCritIncontinenceRam = .Rows(rowindex).Cells("incontinence").Value.ToString
                        CumCritBehaviorRam = .Rows(rowindex).Cells("behavior").Value.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Fills the textboxes and leaves only the Edit button active, so the next save is an UPDATE of
    ''' the row whose id CumCritIDRam still holds. The id is deliberately not cleared here.
    ''' </summary>
    Private Sub CMSCumulativeCriteriaEdit_Click(sender As Object, e As EventArgs) Handles CMSCumulativeCriteriaEdit.Click 'Fill in textboxes automatically to start editing criteria
        BtnEditCriteria.Enabled = True
        BtnNewCriteria.Enabled = False
        TxtBCumCritMotoricScore.Text = CumCritMotoricScoreRam
        CumCritMotoricScore = TxtBCumCritMotoricScore.Text
        TxtBCumCritWeight.Text = CumCritWeightRam
        TxtBCumCritIncontinence.Text = CumCritIncontinenceRam
        TxtBCumCritBehavior.Text = CumCritBehaviorRam
        ' Clearing the cached values means a second Edit without a new click fills the boxes with
        ' empty text.
        CumCritMotoricScoreRam = Nothing
        CumCritWeightRam = Nothing
        CumCritIncontinenceRam = Nothing
        CumCritBehaviorRam = Nothing
    End Sub
    ''' <summary>
    ''' The four fields are checked in order and only the first empty one is reported. In VB a
    ''' String compared to Nothing is treated as an empty string, so a blank textbox fails the
    ''' check.
    ''' </summary>
    Private Sub BtnEditCriteria_Click(sender As Object, e As EventArgs) Handles BtnEditCriteria.Click 'Editing cumulative criteria
        If TxtBCumCritMotoricScore.Text = Nothing Then
            MsgBox("Enter a cumulative criteria for motoric score (if not specified, please enter 0).")
        ElseIf TxtBCumCritWeight.Text = Nothing Then
            MsgBox("Enter a cumulative criteria for weight (if not specified, please enter 0).")
        ElseIf TxtBCumCritIncontinence.Text = Nothing Then
            MsgBox("Enter a cumulative criteria for incontinence (if not specified, please enter 0).")
        ElseIf TxtBCumCritBehavior.Text = Nothing Then
            MsgBox("Enter a cumulative criteria for behavior (if not specified, please enter 0).")
        Else
            ' Only motoricScore goes through SQLite's replace(), turning a decimal comma into a
            ' point, so "2,5" is stored as "2.5". Weight, incontinence and behavior are stored
            ' exactly as typed, and the id is appended unquoted as a number.
            WriteDB("UPDATE cumulative SET motoricScore = replace('" & TxtBCumCritMotoricScore.Text.Replace("'", "''") & "', ',' , '.') , weight = '" & TxtBCumCritWeight.Text.Replace("'", "''") & "', incontinence = '" & TxtBCumCritIncontinence.Text.Replace("'", "''") & "', behavior = '" & TxtBCumCritBehavior.Text.Replace("'", "''") & "' WHERE cumulative.id = " & CumCritIDRam)
            TxtBCumCritMotoricScore.Clear()
            TxtBCumCritWeight.Clear()
            TxtBCumCritIncontinence.Clear()
            TxtBCumCritBehavior.Clear()
            CumCritMotoricScore = Nothing
            BtnEditCriteria.Enabled = False
            BtnNewCriteria.Enabled = True
            ' Reloading after the textboxes are cleared makes the grid show the saved values.
            LoadCumulativeCriteria()
        End If
    End Sub
    ''' <summary>
    ''' A criteria set that CheckCumCrit reports as used by a license cannot be deleted. Only the
    ''' first column of the first returned row is shown, so if two licenses use it, only one is
    ''' named.
    ''' </summary>
    Private Sub CMSCumulativeCriteriaDelete_Click(sender As Object, e As EventArgs) Handles CMSCumulativeCriteriaDelete.Click 'Deleting cumulative criteria
        Dim dt As New DataTable
        ' MsgBox returns a MsgBoxResult, which is held as an Integer and compared against
        ' MsgBoxResult.Yes.
        Dim answer As Integer = MsgBox("Are you sure you want to delete criteria (id): " & CumCritIDRam & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Please confirm")
        If answer = MsgBoxResult.Yes Then
            dt = CheckCumCrit(CumCritIDRam)
            ' When deletion is blocked, CumCritIDRam stays set. Assign or Edit can then still use
            ' that criteria without another click.
            If dt.Rows.Count > 0 Then
                MsgBox("These criteria have already been assigned to the following license: " &
                       dt.Rows(0).ItemArray(0).ToString & Environment.NewLine & "Please assign different criteria first.")
            Else
                WriteDB("DELETE FROM cumulative WHERE cumulative.id= " & CumCritIDRam)
                LoadCumulativeCriteria()
                CumCritIDRam = Nothing
            End If
        Else
            CumCritIDRam = Nothing
        End If
    End Sub
    ''' <summary>
    ''' LicenseIDRam is set by clicking a license, and CumCritIDRam by clicking a criteria row. Both
    ''' must be present before any update runs.
    ''' </summary>
    Private Sub BtnAssignCumCrit_Click(sender As Object, e As EventArgs) Handles BtnAssignCumCrit.Click 'Asigning cumulative criteria to license
        If LicenseIDRam = Nothing Then
            MsgBox("Please click on a license first.")
        ElseIf CumCritIDRam = Nothing Then
            MsgBox("Please click on a criteria you want to assign.")
        Else
            Try
                Dim row As DataGridViewRow
                ' The UPDATE uses CumCritIDRam rather than the looped row. Three selected rows run
                ' the same statement three times, with the same effect as running it once. If no
                ' whole row is selected, nothing is written.
                For Each row In DGCumulativeCriteria.SelectedRows
                    If (row.Selected = True) Then
                        WriteDB("UPDATE license SET cumulative_id = " & CumCritIDRam & " WHERE license.id = " & LicenseIDRam)
                    End If
                Next row

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Runs even after an exception, so the license grid shows whatever update went
            ' through.
            LoadLicenses()
        End If

    End Sub

    ''' <summary>
    ''' The new subproject is attached to the license held in LicenseIDRam. Both the name and the
    ''' max mice number must be non-empty, and the number is written as a quoted literal.
    ''' </summary>
    Private Sub BtnNewSubproject_Click(sender As Object, e As EventArgs) Handles BtnNewSubproject.Click 'New subproject form
        If TxtBSubproject.Text = Nothing Then
            MsgBox("Enter a subproject name.")
        ElseIf TxtBMaxMiceNumber.Text = Nothing Then
            MsgBox("Enter a max mice number.")
        Else
            WriteDB("insert into subproject (subproject, MaxMiceNumber, license_id) values ('" & TxtBSubproject.Text.Replace("'", "''") & "','" & TxtBMaxMiceNumber.Text.Replace("'", "''") & "','" & LicenseIDRam & "')")
            LoadSubprojects(LicenseIDRam)
            TxtBSubproject.Clear()
            TxtBMaxMiceNumber.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Any click caches the subproject and refreshes the used-mice count. A left click also loads
    ''' the procedures and genotypes assigned to this subproject into their grids.
    ''' </summary>
    Private Sub DGSubproject_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGSubproject.CellMouseDown 'Right/left-click to get info about chosen subproject
        If e.RowIndex >= 0 Then
            Me.DGSubproject.CurrentCell = Me.DGSubproject(e.ColumnIndex, e.RowIndex)
            With DGSubproject
                Dim rowindex As Integer
                If e.RowIndex >= 0 Then
                    rowindex = .CurrentRow.Index
                    Try
                        SubprojectIDRam = .Rows(rowindex).Cells("id").Value.ToString
                        SubprojectRam = .Rows(rowindex).Cells("subproject").Value.ToString
                        MaxMiceNumberRam = .Rows(rowindex).Cells("MaxMiceNumber").Value.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
            If e.Button = MouseButtons.Left Then 'If chosen by left-click, show its procedures and genotypes
                ' A left click clears MaxMiceNumberRam. The Max mice textbox is pre-filled by Edit
                ' only when the last click on the row was the right-click that opened the menu.
                MaxMiceNumberRam = Nothing
                LoadGivenProcedures(SubprojectIDRam, SubprojectRam)
                LoadGivenGenotypes(SubprojectIDRam, SubprojectRam)
            End If
            ' The Integer count is converted to text on assignment to the textbox.
            Dim UsedMiceNumberSubproject As Integer = LoadUsedMiceNumberSubproject(SubprojectIDRam)
            TxtBUsedMiceSubproject.Text = UsedMiceNumberSubproject
        End If
    End Sub
    ''' <summary>
    ''' SubprojectIDRam is kept because the Edit button's UPDATE needs it in its WHERE clause. The
    ''' name and max-number fields are cleared after being copied.
    ''' </summary>
    Private Sub CMSSubprojectEdit_Click(sender As Object, e As EventArgs) Handles CMSSubprojectEdit.Click 'Fill in textboxes automatically to start editing subproject
        BtnEditSubproject.Enabled = True
        BtnNewSubproject.Enabled = False
        TxtBSubproject.Text = SubprojectRam
        TxtBMaxMiceNumber.Text = MaxMiceNumberRam
        SubprojectRam = Nothing
        MaxMiceNumberRam = Nothing
    End Sub
    ''' <summary>
    ''' Only the name is required here. An empty max mice box is written as an empty string.
    ''' </summary>
    Private Sub BtnEditSubproject_Click(sender As Object, e As EventArgs) Handles BtnEditSubproject.Click 'Editing subproject
        If TxtBSubproject.Text = Nothing Then
            MsgBox("Enter a new subproject name.")
        Else
            WriteDB("UPDATE subproject SET subproject = '" & TxtBSubproject.Text.Replace("'", "''") & "', MaxMiceNumber = '" & TxtBMaxMiceNumber.Text.Replace("'", "''") & "' WHERE subproject.id = " & SubprojectIDRam)
            TxtBSubproject.Clear()
            TxtBMaxMiceNumber.Clear()
            BtnEditSubproject.Enabled = False
            BtnNewSubproject.Enabled = True
            ' Reloads only the subprojects of the license currently held in LicenseIDRam.
            LoadSubprojects(LicenseIDRam)
        End If
    End Sub
    ''' <summary>
    ''' The prompt shows SubprojectRam, which is empty if Edit was chosen after the last click,
    ''' because Edit clears it.
    ''' </summary>
    Private Sub CMSSubprojectDelete_Click(sender As Object, e As EventArgs) Handles CMSSubprojectDelete.Click 'Deleting subproject
        Dim answer As Integer = MsgBox("Are you sure you want to delete the subproject: " & SubprojectRam & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Please confirm")
        If answer = MsgBoxResult.Yes Then
            ' Both answers clear all three cached fields. Any later Edit, Delete or Assign needs a
            ' fresh click on a subproject.
            WriteDB("DELETE FROM subproject WHERE subproject.id= " & SubprojectIDRam)
            LoadSubprojects(LicenseIDRam)
            SubprojectIDRam = Nothing
            SubprojectRam = Nothing
            MaxMiceNumberRam = Nothing
        Else
            SubprojectIDRam = Nothing
            SubprojectRam = Nothing
            MaxMiceNumberRam = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Inserts the name, reloads the analgesia grid and clears the input so the next entry starts
    ''' empty.
    ''' </summary>
    Private Sub BtnNewAnalgesia_Click(sender As Object, e As EventArgs) Handles BtnNewAnalgesia.Click 'New analgesia type
        If TxtBAnalgesia.Text = Nothing Then
            MsgBox("Enter an analgesia name.")
        Else
            WriteDB("insert into postsurgeryAnalgesia (analgesia) values ('" & TxtBAnalgesia.Text.Replace("'", "''") & "')")
            LoadAnalgesia()
            TxtBAnalgesia.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the analgesia insert, against anasthesiaType.
    ''' </summary>
    Private Sub BtnNewAnasthesia_Click(sender As Object, e As EventArgs) Handles BtnNewAnasthesia.Click 'New anasthesia type
        If TxtBAnasthesia.Text = Nothing Then
            MsgBox("Enter an anasthesia name.")
        Else
            WriteDB("insert into anasthesiaType (anasthesia) values ('" & TxtBAnasthesia.Text.Replace("'", "''") & "')")
            LoadAnasthesia()
            TxtBAnasthesia.Clear()
        End If
    End Sub
    ''' <summary>
    ''' The id cached here is also what BtnNewProcedure uses as the new procedure's analgesia, so
    ''' clicking this grid selects one for the next procedure.
    ''' </summary>
    Private Sub DGAnalgesiasAll_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGAnalgesiasAll.CellMouseDown 'Right/left-click to get info about chosen analgesia
        If e.RowIndex >= 0 Then
            Me.DGAnalgesiasAll.CurrentCell = Me.DGAnalgesiasAll(e.ColumnIndex, e.RowIndex)
            With DGAnalgesiasAll
                Dim rowindex As Integer
                If e.RowIndex >= 0 Then
                    rowindex = .CurrentRow.Index
                    Try
                        AnalgesiaIDRam = .Rows(rowindex).Cells("id").Value.ToString
                        AnalgesiaRam = .Rows(rowindex).Cells("analgesia").Value.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
            ' If reading the row failed, this shows the name cached by an earlier click.
            TxtBShowAnalgesia.Text = AnalgesiaRam
        End If
    End Sub
    Private Sub DGAnasthesiasAll_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGAnasthesiasAll.CellMouseDown 'Right/left-click to get info about chosen anasthesia
        If e.RowIndex >= 0 Then
            Me.DGAnasthesiasAll.CurrentCell = Me.DGAnasthesiasAll(e.ColumnIndex, e.RowIndex)
            With DGAnasthesiasAll
                Dim rowindex As Integer
                If e.RowIndex >= 0 Then
                    rowindex = .CurrentRow.Index
                    Try
                        AnasthesiaIDRam = .Rows(rowindex).Cells("id").Value.ToString
                        AnasthesiaRam = .Rows(rowindex).Cells("anasthesia").Value.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
            ' The anasthesia id cached above is what BtnNewProcedure uses as the new procedure's
            ' anasthesia.
            TxtBShowAnasthesia.Text = AnasthesiaRam
        End If
    End Sub
    ''' <summary>
    ''' Only the name is cleared. AnalgesiaIDRam is kept for the UPDATE's WHERE clause.
    ''' </summary>
    Private Sub CMSAnalgesiaEdit_Click(sender As Object, e As EventArgs) Handles CMSAnalgesiaEdit.Click 'Fill in textboxes automatically to start editing analgesia
        BtnEditAnalgesia.Enabled = True
        BtnNewAnalgesia.Enabled = False
        TxtBAnalgesia.Text = AnalgesiaRam
        AnalgesiaRam = Nothing

    End Sub
    ''' <summary>
    ''' After saving, AnalgesiaIDRam is left set, so it can still be used when a procedure is
    ''' created next.
    ''' </summary>
    Private Sub BtnEditAnalgesia_Click(sender As Object, e As EventArgs) Handles BtnEditAnalgesia.Click 'Editing chosen analgesia
        If TxtBAnalgesia.Text = Nothing Then
            MsgBox("Enter a new analgesia name.")
        Else
            WriteDB("UPDATE postsurgeryAnalgesia SET analgesia = '" & TxtBAnalgesia.Text.Replace("'", "''") & "' WHERE postsurgeryAnalgesia.id = " & AnalgesiaIDRam)
            TxtBAnalgesia.Clear()
            TxtBShowAnalgesia.Clear()
            BtnEditAnalgesia.Enabled = False
            BtnNewAnalgesia.Enabled = True
            LoadAnalgesia()
        End If
    End Sub
    ''' <summary>
    ''' Both answers clear the id and name, so a new procedure cannot be created until another
    ''' analgesia is clicked.
    ''' </summary>
    Private Sub CMSAnalgesiaDelete_Click(sender As Object, e As EventArgs) Handles CMSAnalgesiaDelete.Click 'Deleting analgesia
        Dim answer As Integer = MsgBox("Are you sure you want to delete the analgesia: " & AnalgesiaRam & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Please confirm")
        If answer = MsgBoxResult.Yes Then
            WriteDB("DELETE FROM postsurgeryAnalgesia WHERE postsurgeryAnalgesia.id= " & AnalgesiaIDRam)
            LoadAnalgesia()
            AnalgesiaIDRam = Nothing
            AnalgesiaRam = Nothing
        Else
            AnalgesiaIDRam = Nothing
            AnalgesiaRam = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Keeps AnasthesiaIDRam for the UPDATE and clears only the cached name.
    ''' </summary>
    Private Sub CMSAnasthesiaEdit_Click(sender As Object, e As EventArgs) Handles CMSAnasthesiaEdit.Click 'Fill in textboxes automatically to start editing anasthesia
        BtnEditAnasthesia.Enabled = True
        BtnNewAnasthesia.Enabled = False
        TxtBAnasthesia.Text = AnasthesiaRam
        AnasthesiaRam = Nothing
    End Sub
    ''' <summary>
    ''' Same flow as the analgesia edit. AnasthesiaIDRam stays set after the save.
    ''' </summary>
    Private Sub BtnEditAnasthesia_Click(sender As Object, e As EventArgs) Handles BtnEditAnasthesia.Click 'Editing chosen anasthesia
        If TxtBAnasthesia.Text = Nothing Then
            MsgBox("Enter a new anasthesia name.")
        Else
            WriteDB("UPDATE anasthesiaType SET anasthesia = '" & TxtBAnasthesia.Text.Replace("'", "''") & "' WHERE anasthesiaType.id = " & AnasthesiaIDRam)
            TxtBAnasthesia.Clear()
            TxtBShowAnasthesia.Clear()
            BtnEditAnasthesia.Enabled = False
            BtnNewAnasthesia.Enabled = True
            LoadAnasthesia()
        End If
    End Sub
    ''' <summary>
    ''' Both answers clear the cached id and name.
    ''' </summary>
    Private Sub CMSAnasthesiaDelete_Click(sender As Object, e As EventArgs) Handles CMSAnasthesiaDelete.Click 'Deleting anasthesia
        Dim answer As Integer = MsgBox("Are you sure you want to delete the anasthesia: " & AnasthesiaRam & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Please confirm")
        If answer = MsgBoxResult.Yes Then
            WriteDB("DELETE FROM anasthesiaType WHERE anasthesiaType.id= " & AnasthesiaIDRam)
            LoadAnasthesia()
            AnasthesiaIDRam = Nothing
            AnasthesiaRam = Nothing
        Else
            AnasthesiaIDRam = Nothing
            AnasthesiaRam = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Requires a name plus an anasthesia id and an analgesia id, which are set by clicking rows in
    ''' those two grids.
    ''' </summary>
    Private Sub BtnNewProcedure_Click(sender As Object, e As EventArgs) Handles BtnNewProcedure.Click 'New procedure type
        If TxtBProcedure.Text = Nothing Then
            MsgBox("Enter a procedure name.")
        ElseIf AnalgesiaIDRam = Nothing Then
            MsgBox("Select an analgesia first.")
        ElseIf AnasthesiaIDRam = Nothing Then
            MsgBox("Select an anasthesia first.")
        Else
            ' The insert lists anasthesiaType_id before postsurgeryAnalgesia_id, so the values
            ' follow that order. Both ids are then cleared, so each new procedure needs fresh
            ' clicks in both grids.
            WriteDB("insert into procedureType (procedure, anasthesiaType_id, postsurgeryAnalgesia_id) values ('" & TxtBProcedure.Text.Replace("'", "''") & "','" & AnasthesiaIDRam & "','" & AnalgesiaIDRam & "')")
            LoadProcedures()
            TxtBProcedure.Clear()
            AnasthesiaIDRam = Nothing
            AnalgesiaIDRam = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Any click caches the procedure and shows its anasthesia and analgesia names in a small grid
    ''' below.
    ''' </summary>
    Private Sub DGProceduresAll_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGProceduresAll.CellMouseDown 'Right/left-click to get info about chosen procedure
        Dim dt As New DataTable
        If e.RowIndex >= 0 Then
            Me.DGProceduresAll.CurrentCell = Me.DGProceduresAll(e.ColumnIndex, e.RowIndex)
            With DGProceduresAll
                Dim rowindex As Integer
                If e.RowIndex >= 0 Then
                    rowindex = .CurrentRow.Index
                    Try
                        ProcedureIDRam = .Rows(rowindex).Cells("id").Value.ToString
                        ProcedureRam = .Rows(rowindex).Cells("procedure").Value.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
            ' Both JOINs are inner, with one ON clause matching both foreign keys. A procedure
            ' whose anasthesia or analgesia row has been deleted yields an empty table rather than
            ' a row with blanks.
            dt = ReadDB("SELECT procedureType.id, postsurgeryAnalgesia.analgesia, anasthesiaType.anasthesia from procedureType JOIN anasthesiaType JOIN postsurgeryAnalgesia ON procedureType.anasthesiaType_id = anasthesiaType.id AND procedureType.postsurgeryAnalgesia_id = postsurgeryAnalgesia.id WHERE procedureType.id = " & ProcedureIDRam)
            DGShowAnasthesiaAnalgesia.DataSource = dt
            ' A query that ran returns an id column, even with no rows, so this column lookup
            ' finds it. A failed one returns no columns.
            If dt.Columns.Count = 0 Then Exit Sub
            ' Narrows the id column to 30 pixels so the two name columns get the room.
            DGShowAnasthesiaAnalgesia.Columns("id").Width = 30
        End If
    End Sub
    ''' <summary>
    ''' Each selected procedure row inserts one link to the cached subproject. The first field of
    ''' the row's bound data is used as the procedure id, so three selected rows give three inserts.
    ''' </summary>
    Private Sub BtnAssignProcedure_Click(sender As Object, e As EventArgs) Handles BtnAssignProcedure.Click 'Assign procedure to subproject
        If SubprojectIDRam = Nothing Then
            MsgBox("Choose a subproject first.")
        Else
            Try
                Dim row As DataGridViewRow
                For Each row In DGProceduresAll.SelectedRows
                    If (row.Selected = True) Then
                        ' Both ids are written as quoted literals.
                        WriteDB("insert into proceduresInSubprojects (subproject_id, procedure_id) values ('" & SubprojectIDRam & "','" & row.DataBoundItem(0) & "')")
                    End If
                Next row
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Reloads the assigned-procedures grid even after an exception, so it shows the links
            ' that were actually written.
            LoadGivenProcedures(SubprojectIDRam, SubprojectRam)
        End If
    End Sub
    ''' <summary>
    ''' Removes the link between SubprojectIDRam and each selected row of the assigned-procedures
    ''' grid. That grid is filled for the subproject last left-clicked, which is the id used here.
    ''' </summary>
    Private Sub CMSProcedureRemove_Click(sender As Object, e As EventArgs) Handles CMSProcedureRemove.Click 'Remove assigned procedure from subproject
        Try
            Dim row As DataGridViewRow
            For Each row In DGProcedure.SelectedRows
                If (row.Selected = True) Then
                    WriteDB("DELETE FROM proceduresInSubprojects WHERE subproject_id = " & SubprojectIDRam & " AND procedure_id = " & row.DataBoundItem(0))
                End If
            Next row
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        LoadGivenProcedures(SubprojectIDRam, SubprojectRam)
    End Sub
    ''' <summary>
    ''' Both the genotype name and its GMO attribute must be non-empty before the insert.
    ''' </summary>
    Private Sub BtnNewGenotype_Click(sender As Object, e As EventArgs) Handles BtnNewGenotype.Click 'Make new genotype
        If TxtBGenotype.Text = Nothing Then
            MsgBox("Enter a genotype name.")
        ElseIf TxtBGenMod.Text = Nothing Then
            MsgBox("Please specify the GMO attribute.")
        Else
            WriteDB("insert into genotype (genotype, genMod) values ('" & TxtBGenotype.Text.Replace("'", "''") & "','" & TxtBGenMod.Text.Replace("'", "''") & "')")
            LoadGenotypes()
            TxtBGenotype.Clear()
            TxtBGenMod.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Caches the genotype for the context-menu Edit. Unlike the subproject grid, a click triggers
    ''' no loading.
    ''' </summary>
    Private Sub DGGenotypesAll_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGGenotypesAll.CellMouseDown 'Right/left-click to get info about chosen genptype
        If e.RowIndex >= 0 Then
            Me.DGGenotypesAll.CurrentCell = Me.DGGenotypesAll(e.ColumnIndex, e.RowIndex)
            With DGGenotypesAll
                Dim rowindex As Integer
                If e.RowIndex >= 0 Then
                    rowindex = .CurrentRow.Index
                    Try
                        GenotypeIDRam = .Rows(rowindex).Cells("id").Value.ToString
                        GenotypeRam = .Rows(rowindex).Cells("genotype").Value.ToString
                        GenModRam = .Rows(rowindex).Cells("genMod").Value.ToString
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' GenotypeIDRam is kept for the UPDATE, and the name and GMO fields are cleared after being
    ''' copied.
    ''' </summary>
    Private Sub CMSAllGenotypesEdit_Click(sender As Object, e As EventArgs) Handles CMSAllGenotypesEdit.Click 'Fill in textboxes automatically to start editing genotype
        BtnEditGenotype.Enabled = True
        BtnNewGenotype.Enabled = False
        TxtBGenotype.Text = GenotypeRam
        TxtBGenMod.Text = GenModRam
        GenotypeRam = Nothing
        GenModRam = Nothing
    End Sub
    ''' <summary>
    ''' Only the name is checked here, so a genotype can be saved with an empty GMO attribute, even
    ''' though creating one requires it.
    ''' </summary>
    Private Sub BtnEditGenotype_Click(sender As Object, e As EventArgs) Handles BtnEditGenotype.Click 'Editing chosen genotype
        If TxtBGenotype.Text = Nothing Then
            MsgBox("Enter a new genotype name.")
        Else
            WriteDB("UPDATE genotype SET genotype = '" & TxtBGenotype.Text.Replace("'", "''") & "', genMod = '" & TxtBGenMod.Text.Replace("'", "''") & "' WHERE genotype.id = " & GenotypeIDRam)
            TxtBGenotype.Clear()
            TxtBGenMod.Clear()
            BtnEditGenotype.Enabled = False
            BtnNewGenotype.Enabled = True
            LoadGenotypes()
        End If
    End Sub

End Class
